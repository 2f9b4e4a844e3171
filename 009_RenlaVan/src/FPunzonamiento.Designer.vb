<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPunzonamiento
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
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.L_t_d = New System.Windows.Forms.Label()
        Me.t_d = New System.Windows.Forms.TextBox()
        Me.U_t_d = New System.Windows.Forms.Label()
        Me.L_t_a = New System.Windows.Forms.Label()
        Me.t_a = New System.Windows.Forms.TextBox()
        Me.U_t_a = New System.Windows.Forms.Label()
        Me.L_t_b = New System.Windows.Forms.Label()
        Me.t_b = New System.Windows.Forms.TextBox()
        Me.U_t_b = New System.Windows.Forms.Label()
        Me.L_CoTipoPilar = New System.Windows.Forms.Label()
        Me.CoTipoPilar = New System.Windows.Forms.ComboBox()
        Me.L_t_Fsd = New System.Windows.Forms.Label()
        Me.t_Fsd = New System.Windows.Forms.TextBox()
        Me.U_t_Fsd = New System.Windows.Forms.Label()
        Me.L_t_Beta = New System.Windows.Forms.Label()
        Me.t_Beta = New System.Windows.Forms.TextBox()
        Me.L_t_Cuantia = New System.Windows.Forms.Label()
        Me.t_Cuantia = New System.Windows.Forms.TextBox()
        Me.U_t_Cuantia = New System.Windows.Forms.Label()
        Me.L_CoSituacion = New System.Windows.Forms.Label()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.L_fcd = New System.Windows.Forms.Label()
        Me.LFcd = New System.Windows.Forms.Label()
        Me.L_fyd = New System.Windows.Forms.Label()
        Me.LFyd = New System.Windows.Forms.Label()
        Me.GrResultados = New System.Windows.Forms.GroupBox()
        Me.L_LU1 = New System.Windows.Forms.Label()
        Me.LU1 = New System.Windows.Forms.Label()
        Me.U_LU1 = New System.Windows.Forms.Label()
        Me.L_LChi = New System.Windows.Forms.Label()
        Me.LChi = New System.Windows.Forms.Label()
        Me.L_LFsdEf = New System.Windows.Forms.Label()
        Me.LFsdEf = New System.Windows.Forms.Label()
        Me.U_LFsdEf = New System.Windows.Forms.Label()
        Me.L_LTsd = New System.Windows.Forms.Label()
        Me.LTsd = New System.Windows.Forms.Label()
        Me.U_LTsd = New System.Windows.Forms.Label()
        Me.L_LTrd = New System.Windows.Forms.Label()
        Me.LTrd = New System.Windows.Forms.Label()
        Me.U_LTrd = New System.Windows.Forms.Label()
        Me.L_LFrd = New System.Windows.Forms.Label()
        Me.LFrd = New System.Windows.Forms.Label()
        Me.U_LFrd = New System.Windows.Forms.Label()
        Me.L_LCoef = New System.Windows.Forms.Label()
        Me.LCoef = New System.Windows.Forms.Label()
        Me.LResultado = New System.Windows.Forms.Label()
        Me.BCalcular = New System.Windows.Forms.Button()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.GrDatos.SuspendLayout()
        Me.GrResultados.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrDatos
        '
        Me.GrDatos.Controls.Add(Me.L_t_d)
        Me.GrDatos.Controls.Add(Me.t_d)
        Me.GrDatos.Controls.Add(Me.U_t_d)
        Me.GrDatos.Controls.Add(Me.L_t_a)
        Me.GrDatos.Controls.Add(Me.t_a)
        Me.GrDatos.Controls.Add(Me.U_t_a)
        Me.GrDatos.Controls.Add(Me.L_t_b)
        Me.GrDatos.Controls.Add(Me.t_b)
        Me.GrDatos.Controls.Add(Me.U_t_b)
        Me.GrDatos.Controls.Add(Me.L_CoTipoPilar)
        Me.GrDatos.Controls.Add(Me.CoTipoPilar)
        Me.GrDatos.Controls.Add(Me.L_t_Fsd)
        Me.GrDatos.Controls.Add(Me.t_Fsd)
        Me.GrDatos.Controls.Add(Me.U_t_Fsd)
        Me.GrDatos.Controls.Add(Me.L_t_Beta)
        Me.GrDatos.Controls.Add(Me.t_Beta)
        Me.GrDatos.Controls.Add(Me.L_t_Cuantia)
        Me.GrDatos.Controls.Add(Me.t_Cuantia)
        Me.GrDatos.Controls.Add(Me.U_t_Cuantia)
        Me.GrDatos.Controls.Add(Me.L_CoSituacion)
        Me.GrDatos.Controls.Add(Me.CoSituacion)
        Me.GrDatos.Controls.Add(Me.BHormigon)
        Me.GrDatos.Controls.Add(Me.BAcero)
        Me.GrDatos.Controls.Add(Me.L_fcd)
        Me.GrDatos.Controls.Add(Me.LFcd)
        Me.GrDatos.Controls.Add(Me.L_fyd)
        Me.GrDatos.Controls.Add(Me.LFyd)
        Me.GrDatos.Location = New System.Drawing.Point(8, 8)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(330, 340)
        Me.GrDatos.TabIndex = 0
        Me.GrDatos.Text = "Datos"
        '
        'L_t_d
        '
        Me.L_t_d.AutoSize = True
        Me.L_t_d.Location = New System.Drawing.Point(10, 23)
        Me.L_t_d.Name = "L_t_d"
        Me.L_t_d.TabIndex = 1
        Me.L_t_d.Text = "Canto útil de la losa d"
        '
        't_d
        '
        Me.t_d.Location = New System.Drawing.Point(180, 20)
        Me.t_d.Name = "t_d"
        Me.t_d.Size = New System.Drawing.Size(100, 20)
        Me.t_d.TabIndex = 2
        '
        'U_t_d
        '
        Me.U_t_d.AutoSize = True
        Me.U_t_d.Location = New System.Drawing.Point(285, 23)
        Me.U_t_d.Name = "U_t_d"
        Me.U_t_d.TabIndex = 3
        Me.U_t_d.Text = "m"
        '
        'L_t_a
        '
        Me.L_t_a.AutoSize = True
        Me.L_t_a.Location = New System.Drawing.Point(10, 49)
        Me.L_t_a.Name = "L_t_a"
        Me.L_t_a.TabIndex = 4
        Me.L_t_a.Text = "Ancho del pilar b"
        '
        't_a
        '
        Me.t_a.Location = New System.Drawing.Point(180, 46)
        Me.t_a.Name = "t_a"
        Me.t_a.Size = New System.Drawing.Size(100, 20)
        Me.t_a.TabIndex = 5
        '
        'U_t_a
        '
        Me.U_t_a.AutoSize = True
        Me.U_t_a.Location = New System.Drawing.Point(285, 49)
        Me.U_t_a.Name = "U_t_a"
        Me.U_t_a.TabIndex = 6
        Me.U_t_a.Text = "m"
        '
        'L_t_b
        '
        Me.L_t_b.AutoSize = True
        Me.L_t_b.Location = New System.Drawing.Point(10, 75)
        Me.L_t_b.Name = "L_t_b"
        Me.L_t_b.TabIndex = 7
        Me.L_t_b.Text = "Canto del pilar h"
        '
        't_b
        '
        Me.t_b.Location = New System.Drawing.Point(180, 72)
        Me.t_b.Name = "t_b"
        Me.t_b.Size = New System.Drawing.Size(100, 20)
        Me.t_b.TabIndex = 8
        '
        'U_t_b
        '
        Me.U_t_b.AutoSize = True
        Me.U_t_b.Location = New System.Drawing.Point(285, 75)
        Me.U_t_b.Name = "U_t_b"
        Me.U_t_b.TabIndex = 9
        Me.U_t_b.Text = "m"
        '
        'L_CoTipoPilar
        '
        Me.L_CoTipoPilar.AutoSize = True
        Me.L_CoTipoPilar.Location = New System.Drawing.Point(10, 101)
        Me.L_CoTipoPilar.Name = "L_CoTipoPilar"
        Me.L_CoTipoPilar.TabIndex = 10
        Me.L_CoTipoPilar.Text = "Posición del pilar"
        '
        'CoTipoPilar
        '
        Me.CoTipoPilar.Location = New System.Drawing.Point(180, 98)
        Me.CoTipoPilar.Name = "CoTipoPilar"
        Me.CoTipoPilar.Size = New System.Drawing.Size(100, 20)
        Me.CoTipoPilar.TabIndex = 11
        '
        'L_t_Fsd
        '
        Me.L_t_Fsd.AutoSize = True
        Me.L_t_Fsd.Location = New System.Drawing.Point(10, 127)
        Me.L_t_Fsd.Name = "L_t_Fsd"
        Me.L_t_Fsd.TabIndex = 12
        Me.L_t_Fsd.Text = "Esfuerzo de punzonamiento Fsd"
        '
        't_Fsd
        '
        Me.t_Fsd.Location = New System.Drawing.Point(180, 124)
        Me.t_Fsd.Name = "t_Fsd"
        Me.t_Fsd.Size = New System.Drawing.Size(100, 20)
        Me.t_Fsd.TabIndex = 13
        '
        'U_t_Fsd
        '
        Me.U_t_Fsd.AutoSize = True
        Me.U_t_Fsd.Location = New System.Drawing.Point(285, 127)
        Me.U_t_Fsd.Name = "U_t_Fsd"
        Me.U_t_Fsd.TabIndex = 14
        Me.U_t_Fsd.Text = "kN"
        '
        'L_t_Beta
        '
        Me.L_t_Beta.AutoSize = True
        Me.L_t_Beta.Location = New System.Drawing.Point(10, 153)
        Me.L_t_Beta.Name = "L_t_Beta"
        Me.L_t_Beta.TabIndex = 15
        Me.L_t_Beta.Text = "Coeficiente de excentricidad β"
        '
        't_Beta
        '
        Me.t_Beta.Location = New System.Drawing.Point(180, 150)
        Me.t_Beta.Name = "t_Beta"
        Me.t_Beta.Size = New System.Drawing.Size(100, 20)
        Me.t_Beta.TabIndex = 16
        Me.t_Beta.Text = "1.15"
        '
        'L_t_Cuantia
        '
        Me.L_t_Cuantia.AutoSize = True
        Me.L_t_Cuantia.Location = New System.Drawing.Point(10, 179)
        Me.L_t_Cuantia.Name = "L_t_Cuantia"
        Me.L_t_Cuantia.TabIndex = 17
        Me.L_t_Cuantia.Text = "Cuantía geométrica ρl"
        '
        't_Cuantia
        '
        Me.t_Cuantia.Location = New System.Drawing.Point(180, 176)
        Me.t_Cuantia.Name = "t_Cuantia"
        Me.t_Cuantia.Size = New System.Drawing.Size(100, 20)
        Me.t_Cuantia.TabIndex = 18
        Me.t_Cuantia.Text = "2"
        '
        'U_t_Cuantia
        '
        Me.U_t_Cuantia.AutoSize = True
        Me.U_t_Cuantia.Location = New System.Drawing.Point(285, 179)
        Me.U_t_Cuantia.Name = "U_t_Cuantia"
        Me.U_t_Cuantia.TabIndex = 19
        Me.U_t_Cuantia.Text = "‰"
        '
        'L_CoSituacion
        '
        Me.L_CoSituacion.AutoSize = True
        Me.L_CoSituacion.Location = New System.Drawing.Point(10, 205)
        Me.L_CoSituacion.Name = "L_CoSituacion"
        Me.L_CoSituacion.TabIndex = 20
        Me.L_CoSituacion.Text = "Situación de proyecto"
        '
        'CoSituacion
        '
        Me.CoSituacion.Location = New System.Drawing.Point(180, 202)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(100, 20)
        Me.CoSituacion.TabIndex = 21
        '
        'BHormigon
        '
        Me.BHormigon.Location = New System.Drawing.Point(12, 232)
        Me.BHormigon.Name = "BHormigon"
        Me.BHormigon.Size = New System.Drawing.Size(150, 24)
        Me.BHormigon.TabIndex = 22
        Me.BHormigon.Text = "Hormigón"
        '
        'BAcero
        '
        Me.BAcero.Location = New System.Drawing.Point(170, 232)
        Me.BAcero.Name = "BAcero"
        Me.BAcero.Size = New System.Drawing.Size(150, 24)
        Me.BAcero.TabIndex = 23
        Me.BAcero.Text = "Acero"
        '
        'L_fcd
        '
        Me.L_fcd.AutoSize = True
        Me.L_fcd.Location = New System.Drawing.Point(12, 263)
        Me.L_fcd.Name = "L_fcd"
        Me.L_fcd.TabIndex = 24
        Me.L_fcd.Text = "fcd (N/mm²)"
        '
        'LFcd
        '
        Me.LFcd.AutoSize = True
        Me.LFcd.Location = New System.Drawing.Point(90, 263)
        Me.LFcd.Name = "LFcd"
        Me.LFcd.TabIndex = 25
        Me.LFcd.Text = ""
        '
        'L_fyd
        '
        Me.L_fyd.AutoSize = True
        Me.L_fyd.Location = New System.Drawing.Point(170, 263)
        Me.L_fyd.Name = "L_fyd"
        Me.L_fyd.TabIndex = 26
        Me.L_fyd.Text = "fyd (N/mm²)"
        '
        'LFyd
        '
        Me.LFyd.AutoSize = True
        Me.LFyd.Location = New System.Drawing.Point(250, 263)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.TabIndex = 27
        Me.LFyd.Text = ""
        '
        'GrResultados
        '
        Me.GrResultados.Controls.Add(Me.L_LU1)
        Me.GrResultados.Controls.Add(Me.LU1)
        Me.GrResultados.Controls.Add(Me.U_LU1)
        Me.GrResultados.Controls.Add(Me.L_LChi)
        Me.GrResultados.Controls.Add(Me.LChi)
        Me.GrResultados.Controls.Add(Me.L_LFsdEf)
        Me.GrResultados.Controls.Add(Me.LFsdEf)
        Me.GrResultados.Controls.Add(Me.U_LFsdEf)
        Me.GrResultados.Controls.Add(Me.L_LTsd)
        Me.GrResultados.Controls.Add(Me.LTsd)
        Me.GrResultados.Controls.Add(Me.U_LTsd)
        Me.GrResultados.Controls.Add(Me.L_LTrd)
        Me.GrResultados.Controls.Add(Me.LTrd)
        Me.GrResultados.Controls.Add(Me.U_LTrd)
        Me.GrResultados.Controls.Add(Me.L_LFrd)
        Me.GrResultados.Controls.Add(Me.LFrd)
        Me.GrResultados.Controls.Add(Me.U_LFrd)
        Me.GrResultados.Controls.Add(Me.L_LCoef)
        Me.GrResultados.Controls.Add(Me.LCoef)
        Me.GrResultados.Controls.Add(Me.LResultado)
        Me.GrResultados.Location = New System.Drawing.Point(346, 8)
        Me.GrResultados.Name = "GrResultados"
        Me.GrResultados.Size = New System.Drawing.Size(262, 340)
        Me.GrResultados.TabIndex = 28
        Me.GrResultados.Text = "Resultados"
        '
        'L_LU1
        '
        Me.L_LU1.AutoSize = True
        Me.L_LU1.Location = New System.Drawing.Point(10, 23)
        Me.L_LU1.Name = "L_LU1"
        Me.L_LU1.TabIndex = 29
        Me.L_LU1.Text = "Perímetro crítico u1"
        '
        'LU1
        '
        Me.LU1.Location = New System.Drawing.Point(150, 20)
        Me.LU1.Name = "LU1"
        Me.LU1.Size = New System.Drawing.Size(65, 20)
        Me.LU1.TabIndex = 30
        Me.LU1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LU1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LU1
        '
        Me.U_LU1.AutoSize = True
        Me.U_LU1.Location = New System.Drawing.Point(220, 23)
        Me.U_LU1.Name = "U_LU1"
        Me.U_LU1.TabIndex = 31
        Me.U_LU1.Text = "m"
        '
        'L_LChi
        '
        Me.L_LChi.AutoSize = True
        Me.L_LChi.Location = New System.Drawing.Point(10, 49)
        Me.L_LChi.Name = "L_LChi"
        Me.L_LChi.TabIndex = 32
        Me.L_LChi.Text = "Coeficiente ξ"
        '
        'LChi
        '
        Me.LChi.Location = New System.Drawing.Point(150, 46)
        Me.LChi.Name = "LChi"
        Me.LChi.Size = New System.Drawing.Size(65, 20)
        Me.LChi.TabIndex = 33
        Me.LChi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LChi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_LFsdEf
        '
        Me.L_LFsdEf.AutoSize = True
        Me.L_LFsdEf.Location = New System.Drawing.Point(10, 75)
        Me.L_LFsdEf.Name = "L_LFsdEf"
        Me.L_LFsdEf.TabIndex = 34
        Me.L_LFsdEf.Text = "Esfuerzo efectivo Fsd,ef"
        '
        'LFsdEf
        '
        Me.LFsdEf.Location = New System.Drawing.Point(150, 72)
        Me.LFsdEf.Name = "LFsdEf"
        Me.LFsdEf.Size = New System.Drawing.Size(65, 20)
        Me.LFsdEf.TabIndex = 35
        Me.LFsdEf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFsdEf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LFsdEf
        '
        Me.U_LFsdEf.AutoSize = True
        Me.U_LFsdEf.Location = New System.Drawing.Point(220, 75)
        Me.U_LFsdEf.Name = "U_LFsdEf"
        Me.U_LFsdEf.TabIndex = 36
        Me.U_LFsdEf.Text = "kN"
        '
        'L_LTsd
        '
        Me.L_LTsd.AutoSize = True
        Me.L_LTsd.Location = New System.Drawing.Point(10, 101)
        Me.L_LTsd.Name = "L_LTsd"
        Me.L_LTsd.TabIndex = 37
        Me.L_LTsd.Text = "Tensión τsd"
        '
        'LTsd
        '
        Me.LTsd.Location = New System.Drawing.Point(150, 98)
        Me.LTsd.Name = "LTsd"
        Me.LTsd.Size = New System.Drawing.Size(65, 20)
        Me.LTsd.TabIndex = 38
        Me.LTsd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTsd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LTsd
        '
        Me.U_LTsd.AutoSize = True
        Me.U_LTsd.Location = New System.Drawing.Point(220, 101)
        Me.U_LTsd.Name = "U_LTsd"
        Me.U_LTsd.TabIndex = 39
        Me.U_LTsd.Text = "N/mm²"
        '
        'L_LTrd
        '
        Me.L_LTrd.AutoSize = True
        Me.L_LTrd.Location = New System.Drawing.Point(10, 127)
        Me.L_LTrd.Name = "L_LTrd"
        Me.L_LTrd.TabIndex = 40
        Me.L_LTrd.Text = "Tensión resistente τrd"
        '
        'LTrd
        '
        Me.LTrd.Location = New System.Drawing.Point(150, 124)
        Me.LTrd.Name = "LTrd"
        Me.LTrd.Size = New System.Drawing.Size(65, 20)
        Me.LTrd.TabIndex = 41
        Me.LTrd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTrd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LTrd
        '
        Me.U_LTrd.AutoSize = True
        Me.U_LTrd.Location = New System.Drawing.Point(220, 127)
        Me.U_LTrd.Name = "U_LTrd"
        Me.U_LTrd.TabIndex = 42
        Me.U_LTrd.Text = "N/mm²"
        '
        'L_LFrd
        '
        Me.L_LFrd.AutoSize = True
        Me.L_LFrd.Location = New System.Drawing.Point(10, 153)
        Me.L_LFrd.Name = "L_LFrd"
        Me.L_LFrd.TabIndex = 43
        Me.L_LFrd.Text = "Esfuerzo resistente Frd"
        '
        'LFrd
        '
        Me.LFrd.Location = New System.Drawing.Point(150, 150)
        Me.LFrd.Name = "LFrd"
        Me.LFrd.Size = New System.Drawing.Size(65, 20)
        Me.LFrd.TabIndex = 44
        Me.LFrd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFrd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LFrd
        '
        Me.U_LFrd.AutoSize = True
        Me.U_LFrd.Location = New System.Drawing.Point(220, 153)
        Me.U_LFrd.Name = "U_LFrd"
        Me.U_LFrd.TabIndex = 45
        Me.U_LFrd.Text = "kN"
        '
        'L_LCoef
        '
        Me.L_LCoef.AutoSize = True
        Me.L_LCoef.Location = New System.Drawing.Point(10, 179)
        Me.L_LCoef.Name = "L_LCoef"
        Me.L_LCoef.TabIndex = 46
        Me.L_LCoef.Text = "Coeficiente τrd / τsd"
        '
        'LCoef
        '
        Me.LCoef.Location = New System.Drawing.Point(150, 176)
        Me.LCoef.Name = "LCoef"
        Me.LCoef.Size = New System.Drawing.Size(65, 20)
        Me.LCoef.TabIndex = 47
        Me.LCoef.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCoef.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LResultado
        '
        Me.LResultado.Location = New System.Drawing.Point(10, 212)
        Me.LResultado.Name = "LResultado"
        Me.LResultado.Size = New System.Drawing.Size(240, 40)
        Me.LResultado.TabIndex = 48
        Me.LResultado.Text = ""
        Me.LResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        '
        'BCalcular
        '
        Me.BCalcular.Location = New System.Drawing.Point(210, 358)
        Me.BCalcular.Name = "BCalcular"
        Me.BCalcular.Size = New System.Drawing.Size(125, 28)
        Me.BCalcular.TabIndex = 49
        Me.BCalcular.Text = "&Calcular"
        '
        'BImprimir
        '
        Me.BImprimir.Location = New System.Drawing.Point(346, 358)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.Size = New System.Drawing.Size(125, 28)
        Me.BImprimir.TabIndex = 50
        Me.BImprimir.Text = "&Imprimir"
        '
        'BCerrar
        '
        Me.BCerrar.Location = New System.Drawing.Point(483, 358)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(125, 28)
        Me.BCerrar.TabIndex = 51
        Me.BCerrar.Text = "C&errar"
        '
        'FPunzonamiento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 396)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.GrResultados)
        Me.Controls.Add(Me.BCalcular)
        Me.Controls.Add(Me.BImprimir)
        Me.Controls.Add(Me.BCerrar)
        Me.Name = "FPunzonamiento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Punzonamiento (EHE-08 art. 46)"
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GrResultados.ResumeLayout(False)
        Me.GrResultados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents L_t_d As System.Windows.Forms.Label
    Friend WithEvents t_d As System.Windows.Forms.TextBox
    Friend WithEvents U_t_d As System.Windows.Forms.Label
    Friend WithEvents L_t_a As System.Windows.Forms.Label
    Friend WithEvents t_a As System.Windows.Forms.TextBox
    Friend WithEvents U_t_a As System.Windows.Forms.Label
    Friend WithEvents L_t_b As System.Windows.Forms.Label
    Friend WithEvents t_b As System.Windows.Forms.TextBox
    Friend WithEvents U_t_b As System.Windows.Forms.Label
    Friend WithEvents L_CoTipoPilar As System.Windows.Forms.Label
    Friend WithEvents CoTipoPilar As System.Windows.Forms.ComboBox
    Friend WithEvents L_t_Fsd As System.Windows.Forms.Label
    Friend WithEvents t_Fsd As System.Windows.Forms.TextBox
    Friend WithEvents U_t_Fsd As System.Windows.Forms.Label
    Friend WithEvents L_t_Beta As System.Windows.Forms.Label
    Friend WithEvents t_Beta As System.Windows.Forms.TextBox
    Friend WithEvents L_t_Cuantia As System.Windows.Forms.Label
    Friend WithEvents t_Cuantia As System.Windows.Forms.TextBox
    Friend WithEvents U_t_Cuantia As System.Windows.Forms.Label
    Friend WithEvents L_CoSituacion As System.Windows.Forms.Label
    Friend WithEvents CoSituacion As System.Windows.Forms.ComboBox
    Friend WithEvents BHormigon As System.Windows.Forms.Button
    Friend WithEvents BAcero As System.Windows.Forms.Button
    Friend WithEvents L_fcd As System.Windows.Forms.Label
    Friend WithEvents LFcd As System.Windows.Forms.Label
    Friend WithEvents L_fyd As System.Windows.Forms.Label
    Friend WithEvents LFyd As System.Windows.Forms.Label
    Friend WithEvents GrResultados As System.Windows.Forms.GroupBox
    Friend WithEvents L_LU1 As System.Windows.Forms.Label
    Friend WithEvents LU1 As System.Windows.Forms.Label
    Friend WithEvents U_LU1 As System.Windows.Forms.Label
    Friend WithEvents L_LChi As System.Windows.Forms.Label
    Friend WithEvents LChi As System.Windows.Forms.Label
    Friend WithEvents L_LFsdEf As System.Windows.Forms.Label
    Friend WithEvents LFsdEf As System.Windows.Forms.Label
    Friend WithEvents U_LFsdEf As System.Windows.Forms.Label
    Friend WithEvents L_LTsd As System.Windows.Forms.Label
    Friend WithEvents LTsd As System.Windows.Forms.Label
    Friend WithEvents U_LTsd As System.Windows.Forms.Label
    Friend WithEvents L_LTrd As System.Windows.Forms.Label
    Friend WithEvents LTrd As System.Windows.Forms.Label
    Friend WithEvents U_LTrd As System.Windows.Forms.Label
    Friend WithEvents L_LFrd As System.Windows.Forms.Label
    Friend WithEvents LFrd As System.Windows.Forms.Label
    Friend WithEvents U_LFrd As System.Windows.Forms.Label
    Friend WithEvents L_LCoef As System.Windows.Forms.Label
    Friend WithEvents LCoef As System.Windows.Forms.Label
    Friend WithEvents LResultado As System.Windows.Forms.Label
    Friend WithEvents BCalcular As System.Windows.Forms.Button
    Friend WithEvents BImprimir As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
