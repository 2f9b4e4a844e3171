<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FCalculoPDelta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCalculoPDelta))
        Me.FrParametros = New System.Windows.Forms.GroupBox()
        Me.TIteracionesMin = New System.Windows.Forms.TextBox()
        Me.TIteraciones = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FrLocal = New System.Windows.Forms.GroupBox()
        Me.TUComprMin = New System.Windows.Forms.TextBox()
        Me.TIncrAxil = New System.Windows.Forms.TextBox()
        Me.ChLocalTraccion = New System.Windows.Forms.CheckBox()
        Me.ChLocalCompresion = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._LNotas_6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.FrGlobal = New System.Windows.Forms.GroupBox()
        Me.TTolerancia = New System.Windows.Forms.TextBox()
        Me._LNotas_1 = New System.Windows.Forms.Label()
        Me._LNotas_4 = New System.Windows.Forms.Label()
        Me.LUdLongi = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FrNotas = New System.Windows.Forms.GroupBox()
        Me._LNotas_7 = New System.Windows.Forms.Label()
        Me._LNotas_3 = New System.Windows.Forms.Label()
        Me._LNotas_2 = New System.Windows.Forms.Label()
        Me._LNotas_0 = New System.Windows.Forms.Label()
        Me.RaGlobal = New System.Windows.Forms.RadioButton()
        Me.RaLocal = New System.Windows.Forms.RadioButton()
        Me.LActivar = New System.Windows.Forms.Label()
        Me.FrParametros.SuspendLayout()
        Me.FrLocal.SuspendLayout()
        Me.FrGlobal.SuspendLayout()
        Me.FrNotas.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrParametros
        '
        Me.FrParametros.BackColor = System.Drawing.SystemColors.Control
        Me.FrParametros.Controls.Add(Me.TIteracionesMin)
        Me.FrParametros.Controls.Add(Me.TIteraciones)
        Me.FrParametros.Controls.Add(Me.Label3)
        Me.FrParametros.Controls.Add(Me.Label2)
        Me.FrParametros.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrParametros.Location = New System.Drawing.Point(2, 141)
        Me.FrParametros.Name = "FrParametros"
        Me.FrParametros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrParametros.Size = New System.Drawing.Size(545, 45)
        Me.FrParametros.TabIndex = 25
        Me.FrParametros.TabStop = False
        Me.FrParametros.Text = "Parametros generales PDelta"
        '
        'TIteracionesMin
        '
        Me.TIteracionesMin.AcceptsReturn = True
        Me.TIteracionesMin.BackColor = System.Drawing.SystemColors.Window
        Me.TIteracionesMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIteracionesMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIteracionesMin.Location = New System.Drawing.Point(363, 16)
        Me.TIteracionesMin.MaxLength = 0
        Me.TIteracionesMin.Name = "TIteracionesMin"
        Me.TIteracionesMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIteracionesMin.Size = New System.Drawing.Size(49, 20)
        Me.TIteracionesMin.TabIndex = 20
        Me.TIteracionesMin.Text = "3"
        '
        'TIteraciones
        '
        Me.TIteraciones.AcceptsReturn = True
        Me.TIteraciones.BackColor = System.Drawing.SystemColors.Window
        Me.TIteraciones.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIteraciones.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIteraciones.Location = New System.Drawing.Point(140, 16)
        Me.TIteraciones.MaxLength = 0
        Me.TIteraciones.Name = "TIteraciones"
        Me.TIteraciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIteraciones.Size = New System.Drawing.Size(45, 20)
        Me.TIteraciones.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(232, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(125, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Nº mínimo de &iteraciones"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Nº máximo de &iteraciones"
        '
        'FrLocal
        '
        Me.FrLocal.BackColor = System.Drawing.SystemColors.Control
        Me.FrLocal.Controls.Add(Me.TUComprMin)
        Me.FrLocal.Controls.Add(Me.TIncrAxil)
        Me.FrLocal.Controls.Add(Me.ChLocalTraccion)
        Me.FrLocal.Controls.Add(Me.ChLocalCompresion)
        Me.FrLocal.Controls.Add(Me.Label7)
        Me.FrLocal.Controls.Add(Me.Label6)
        Me.FrLocal.Controls.Add(Me._LNotas_6)
        Me.FrLocal.Controls.Add(Me.Label5)
        Me.FrLocal.Controls.Add(Me.Label4)
        Me.FrLocal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrLocal.Location = New System.Drawing.Point(2, 367)
        Me.FrLocal.Name = "FrLocal"
        Me.FrLocal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrLocal.Size = New System.Drawing.Size(545, 181)
        Me.FrLocal.TabIndex = 24
        Me.FrLocal.TabStop = False
        Me.FrLocal.Text = "Cálculo PDelta método 2: Se modifica la matriz de rigidez teniendo en cuenta el a" &
    "xil."
        '
        'TUComprMin
        '
        Me.TUComprMin.AcceptsReturn = True
        Me.TUComprMin.BackColor = System.Drawing.SystemColors.Window
        Me.TUComprMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUComprMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUComprMin.Location = New System.Drawing.Point(424, 16)
        Me.TUComprMin.MaxLength = 0
        Me.TUComprMin.Name = "TUComprMin"
        Me.TUComprMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUComprMin.Size = New System.Drawing.Size(54, 20)
        Me.TUComprMin.TabIndex = 26
        Me.TUComprMin.Text = "1/100"
        '
        'TIncrAxil
        '
        Me.TIncrAxil.AcceptsReturn = True
        Me.TIncrAxil.BackColor = System.Drawing.SystemColors.Window
        Me.TIncrAxil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIncrAxil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIncrAxil.Location = New System.Drawing.Point(210, 57)
        Me.TIncrAxil.MaxLength = 0
        Me.TIncrAxil.Name = "TIncrAxil"
        Me.TIncrAxil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIncrAxil.Size = New System.Drawing.Size(68, 20)
        Me.TIncrAxil.TabIndex = 22
        '
        'ChLocalTraccion
        '
        Me.ChLocalTraccion.AutoSize = True
        Me.ChLocalTraccion.BackColor = System.Drawing.SystemColors.Control
        Me.ChLocalTraccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChLocalTraccion.Enabled = False
        Me.ChLocalTraccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChLocalTraccion.Location = New System.Drawing.Point(8, 32)
        Me.ChLocalTraccion.Name = "ChLocalTraccion"
        Me.ChLocalTraccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChLocalTraccion.Size = New System.Drawing.Size(210, 17)
        Me.ChLocalTraccion.TabIndex = 16
        Me.ChLocalTraccion.Text = "Considerar efecto de barra traccionada"
        Me.ChLocalTraccion.UseVisualStyleBackColor = False
        '
        'ChLocalCompresion
        '
        Me.ChLocalCompresion.AutoSize = True
        Me.ChLocalCompresion.BackColor = System.Drawing.SystemColors.Control
        Me.ChLocalCompresion.Checked = True
        Me.ChLocalCompresion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChLocalCompresion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChLocalCompresion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChLocalCompresion.Location = New System.Drawing.Point(8, 16)
        Me.ChLocalCompresion.Name = "ChLocalCompresion"
        Me.ChLocalCompresion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChLocalCompresion.Size = New System.Drawing.Size(399, 17)
        Me.ChLocalCompresion.TabIndex = 15
        Me.ChLocalCompresion.Text = "Considerar efecto de barra comprimida. Sólo barras con 4.49>u=L·sqr(-N/EI) >="
        Me.ChLocalCompresion.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(529, 29)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "No se puede simultanear con matriz de rigidez con deformación por cortante, en la" &
    "s barras afectadas por efecto pDelta (sólo se considerará este último en dichas " &
    "barras)."
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(529, 17)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Se supone el axil constante a lo largo de la barra. (En caso de envolvente tomamo" &
    "s la máxima compresión)."
        '
        '_LNotas_6
        '
        Me._LNotas_6.BackColor = System.Drawing.SystemColors.Control
        Me._LNotas_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._LNotas_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LNotas_6.Location = New System.Drawing.Point(8, 84)
        Me._LNotas_6.Name = "_LNotas_6"
        Me._LNotas_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LNotas_6.Size = New System.Drawing.Size(533, 45)
        Me._LNotas_6.TabIndex = 25
        Me._LNotas_6.Text = resources.GetString("_LNotas_6.Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(284, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(144, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "ud de fuerza en la iteracción."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(196, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Criterio finalización:  Axil varía menos de"
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Location = New System.Drawing.Point(294, 551)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BCancelar.TabIndex = 21
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Location = New System.Drawing.Point(170, 551)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(81, 33)
        Me.BAceptar.TabIndex = 20
        Me.BAceptar.Text = "&Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FrGlobal
        '
        Me.FrGlobal.BackColor = System.Drawing.SystemColors.Control
        Me.FrGlobal.Controls.Add(Me.TTolerancia)
        Me.FrGlobal.Controls.Add(Me._LNotas_1)
        Me.FrGlobal.Controls.Add(Me._LNotas_4)
        Me.FrGlobal.Controls.Add(Me.LUdLongi)
        Me.FrGlobal.Controls.Add(Me.Label1)
        Me.FrGlobal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrGlobal.Location = New System.Drawing.Point(2, 212)
        Me.FrGlobal.Name = "FrGlobal"
        Me.FrGlobal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrGlobal.Size = New System.Drawing.Size(545, 129)
        Me.FrGlobal.TabIndex = 19
        Me.FrGlobal.TabStop = False
        Me.FrGlobal.Text = "Cálculo PDelta método 1:  Se calcula sobre la estructura desplazada."
        Me.FrGlobal.Visible = False
        '
        'TTolerancia
        '
        Me.TTolerancia.AcceptsReturn = True
        Me.TTolerancia.BackColor = System.Drawing.SystemColors.Window
        Me.TTolerancia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTolerancia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTolerancia.Location = New System.Drawing.Point(180, 16)
        Me.TTolerancia.MaxLength = 0
        Me.TTolerancia.Name = "TTolerancia"
        Me.TTolerancia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTolerancia.Size = New System.Drawing.Size(81, 20)
        Me.TTolerancia.TabIndex = 7
        '
        '_LNotas_1
        '
        Me._LNotas_1.BackColor = System.Drawing.SystemColors.Control
        Me._LNotas_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LNotas_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LNotas_1.Location = New System.Drawing.Point(8, 94)
        Me._LNotas_1.Name = "_LNotas_1"
        Me._LNotas_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LNotas_1.Size = New System.Drawing.Size(525, 27)
        Me._LNotas_1.TabIndex = 30
        Me._LNotas_1.Text = "No se puede calcular el efecto P-Delta global sobre combinaciones con envolventes," &
    " debido a que la deformada no sería única, ni por tanto la solución."
        '
        '_LNotas_4
        '
        Me._LNotas_4.BackColor = System.Drawing.SystemColors.Control
        Me._LNotas_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LNotas_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LNotas_4.Location = New System.Drawing.Point(12, 40)
        Me._LNotas_4.Name = "_LNotas_4"
        Me._LNotas_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LNotas_4.Size = New System.Drawing.Size(529, 54)
        Me._LNotas_4.TabIndex = 14
        Me._LNotas_4.Text = resources.GetString("_LNotas_4.Text")
        '
        'LUdLongi
        '
        Me.LUdLongi.AutoSize = True
        Me.LUdLongi.BackColor = System.Drawing.SystemColors.Control
        Me.LUdLongi.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdLongi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdLongi.Location = New System.Drawing.Point(264, 20)
        Me.LUdLongi.Name = "LUdLongi"
        Me.LUdLongi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUdLongi.Size = New System.Drawing.Size(59, 13)
        Me.LUdLongi.TabIndex = 8
        Me.LUdLongi.Text = "ud longitud"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(85, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "&Tolerancia"
        '
        'FrNotas
        '
        Me.FrNotas.BackColor = System.Drawing.SystemColors.Control
        Me.FrNotas.Controls.Add(Me._LNotas_7)
        Me.FrNotas.Controls.Add(Me._LNotas_3)
        Me.FrNotas.Controls.Add(Me._LNotas_2)
        Me.FrNotas.Controls.Add(Me._LNotas_0)
        Me.FrNotas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrNotas.Location = New System.Drawing.Point(2, 3)
        Me.FrNotas.Name = "FrNotas"
        Me.FrNotas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrNotas.Size = New System.Drawing.Size(545, 134)
        Me.FrNotas.TabIndex = 18
        Me.FrNotas.TabStop = False
        Me.FrNotas.Text = "NOTAS"
        '
        '_LNotas_7
        '
        Me._LNotas_7.BackColor = System.Drawing.SystemColors.Control
        Me._LNotas_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._LNotas_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LNotas_7.Location = New System.Drawing.Point(8, 99)
        Me._LNotas_7.Name = "_LNotas_7"
        Me._LNotas_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LNotas_7.Size = New System.Drawing.Size(533, 29)
        Me._LNotas_7.TabIndex = 28
        Me._LNotas_7.Text = "Cada combinación se calcula independientemente de las demás. En los estados no se" &
    " visualiza el efecto PDelta."
        '
        '_LNotas_3
        '
        Me._LNotas_3.BackColor = System.Drawing.SystemColors.Control
        Me._LNotas_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LNotas_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LNotas_3.Location = New System.Drawing.Point(8, 64)
        Me._LNotas_3.Name = "_LNotas_3"
        Me._LNotas_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LNotas_3.Size = New System.Drawing.Size(533, 33)
        Me._LNotas_3.TabIndex = 3
        Me._LNotas_3.Text = "El cálculo depende de la tolerancia admitida, del nº de iteraciones, del coeficien" &
    "te de rigidez de las secciones, además del resto de datos necesarios en el cálcu" &
    "lo lineal."
        '
        '_LNotas_2
        '
        Me._LNotas_2.BackColor = System.Drawing.SystemColors.Control
        Me._LNotas_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LNotas_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LNotas_2.Location = New System.Drawing.Point(8, 32)
        Me._LNotas_2.Name = "_LNotas_2"
        Me._LNotas_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LNotas_2.Size = New System.Drawing.Size(529, 33)
        Me._LNotas_2.TabIndex = 2
        Me._LNotas_2.Text = "Sólo se puede calcular el efecto P-Delta sobre combinaciones. Para calcular el efe" &
    "cto P-Delta de un estado se deberá crear una combinación que sólo lo contenga a " &
    "él."
        '
        '_LNotas_0
        '
        Me._LNotas_0.BackColor = System.Drawing.SystemColors.Control
        Me._LNotas_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LNotas_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LNotas_0.Location = New System.Drawing.Point(8, 16)
        Me._LNotas_0.Name = "_LNotas_0"
        Me._LNotas_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LNotas_0.Size = New System.Drawing.Size(529, 17)
        Me._LNotas_0.TabIndex = 1
        Me._LNotas_0.Text = "Es necesario haber grabado los cambios antes del cálculo P-Delta."
        '
        'RaGlobal
        '
        Me.RaGlobal.AutoSize = True
        Me.RaGlobal.Enabled = False
        Me.RaGlobal.Location = New System.Drawing.Point(2, 192)
        Me.RaGlobal.Name = "RaGlobal"
        Me.RaGlobal.Size = New System.Drawing.Size(339, 17)
        Me.RaGlobal.TabIndex = 26
        Me.RaGlobal.Text = "Cálculamos sobre la estructura desplazada de la iteracción anterior"
        Me.RaGlobal.UseVisualStyleBackColor = True
        '
        'RaLocal
        '
        Me.RaLocal.AutoSize = True
        Me.RaLocal.Checked = True
        Me.RaLocal.Location = New System.Drawing.Point(2, 352)
        Me.RaLocal.Name = "RaLocal"
        Me.RaLocal.Size = New System.Drawing.Size(402, 17)
        Me.RaLocal.TabIndex = 27
        Me.RaLocal.TabStop = True
        Me.RaLocal.Text = "Cálculamos modificando la matriz de rigidez teniendo en cuenta el efecto del axil"
        Me.RaLocal.UseVisualStyleBackColor = True
        '
        'LActivar
        '
        Me.LActivar.AutoSize = True
        Me.LActivar.Location = New System.Drawing.Point(537, 194)
        Me.LActivar.Name = "LActivar"
        Me.LActivar.Size = New System.Drawing.Size(10, 13)
        Me.LActivar.TabIndex = 28
        Me.LActivar.Text = "."
        '
        'FCalculoPDelta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 591)
        Me.Controls.Add(Me.LActivar)
        Me.Controls.Add(Me.RaLocal)
        Me.Controls.Add(Me.RaGlobal)
        Me.Controls.Add(Me.FrParametros)
        Me.Controls.Add(Me.FrLocal)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.FrGlobal)
        Me.Controls.Add(Me.FrNotas)
        Me.MinimizeBox = False
        Me.Name = "FCalculoPDelta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calculo P-Delta"
        Me.FrParametros.ResumeLayout(False)
        Me.FrParametros.PerformLayout()
        Me.FrLocal.ResumeLayout(False)
        Me.FrLocal.PerformLayout()
        Me.FrGlobal.ResumeLayout(False)
        Me.FrGlobal.PerformLayout()
        Me.FrNotas.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FrParametros As GroupBox
    Public WithEvents TIteracionesMin As TextBox
    Public WithEvents TIteraciones As TextBox
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents FrLocal As GroupBox
    Public WithEvents TUComprMin As TextBox
    Public WithEvents TIncrAxil As TextBox
    Public WithEvents ChLocalTraccion As CheckBox
    Public WithEvents ChLocalCompresion As CheckBox
    Public WithEvents Label7 As Label
    Public WithEvents Label6 As Label
    Public WithEvents _LNotas_6 As Label
    Public WithEvents Label5 As Label
    Public WithEvents Label4 As Label
    Public WithEvents BCancelar As Button
    Public WithEvents BAceptar As Button
    Public WithEvents FrGlobal As GroupBox
    Public WithEvents TTolerancia As TextBox
    Public WithEvents _LNotas_1 As Label
    Public WithEvents _LNotas_4 As Label
    Public WithEvents LUdLongi As Label
    Public WithEvents Label1 As Label
    Public WithEvents FrNotas As GroupBox
    Public WithEvents _LNotas_7 As Label
    Public WithEvents _LNotas_3 As Label
    Public WithEvents _LNotas_2 As Label
    Public WithEvents _LNotas_0 As Label
    Friend WithEvents RaGlobal As RadioButton
    Friend WithEvents RaLocal As RadioButton
    Friend WithEvents LActivar As Label
End Class
