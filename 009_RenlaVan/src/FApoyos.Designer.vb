<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FApoyos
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
        Me.L_TVd_kN = New System.Windows.Forms.Label()
        Me.TVd_kN = New System.Windows.Forms.TextBox()
        Me.U_TVd_kN = New System.Windows.Forms.Label()
        Me.L_TVs_kN = New System.Windows.Forms.Label()
        Me.TVs_kN = New System.Windows.Forms.TextBox()
        Me.U_TVs_kN = New System.Windows.Forms.Label()
        Me.L_TTetaGrados = New System.Windows.Forms.Label()
        Me.TTetaGrados = New System.Windows.Forms.TextBox()
        Me.U_TTetaGrados = New System.Windows.Forms.Label()
        Me.L_TAlfaGrados = New System.Windows.Forms.Label()
        Me.TAlfaGrados = New System.Windows.Forms.TextBox()
        Me.U_TAlfaGrados = New System.Windows.Forms.Label()
        Me.L_CoSituacion = New System.Windows.Forms.Label()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.L_CoDiametro = New System.Windows.Forms.Label()
        Me.CoDiametro = New System.Windows.Forms.ComboBox()
        Me.U_CoDiametro = New System.Windows.Forms.Label()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.L_fyd = New System.Windows.Forms.Label()
        Me.LFyd = New System.Windows.Forms.Label()
        Me.GrResultados = New System.Windows.Forms.GroupBox()
        Me.L_LIncT = New System.Windows.Forms.Label()
        Me.LIncT = New System.Windows.Forms.Label()
        Me.U_LIncT = New System.Windows.Forms.Label()
        Me.L_LAs = New System.Windows.Forms.Label()
        Me.LAs = New System.Windows.Forms.Label()
        Me.U_LAs = New System.Windows.Forms.Label()
        Me.L_LNRedondos = New System.Windows.Forms.Label()
        Me.LNRedondos = New System.Windows.Forms.Label()
        Me.BCalcular = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.GrDatos.SuspendLayout()
        Me.GrResultados.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrDatos
        '
        Me.GrDatos.Controls.Add(Me.L_TVd_kN)
        Me.GrDatos.Controls.Add(Me.TVd_kN)
        Me.GrDatos.Controls.Add(Me.U_TVd_kN)
        Me.GrDatos.Controls.Add(Me.L_TVs_kN)
        Me.GrDatos.Controls.Add(Me.TVs_kN)
        Me.GrDatos.Controls.Add(Me.U_TVs_kN)
        Me.GrDatos.Controls.Add(Me.L_TTetaGrados)
        Me.GrDatos.Controls.Add(Me.TTetaGrados)
        Me.GrDatos.Controls.Add(Me.U_TTetaGrados)
        Me.GrDatos.Controls.Add(Me.L_TAlfaGrados)
        Me.GrDatos.Controls.Add(Me.TAlfaGrados)
        Me.GrDatos.Controls.Add(Me.U_TAlfaGrados)
        Me.GrDatos.Controls.Add(Me.L_CoSituacion)
        Me.GrDatos.Controls.Add(Me.CoSituacion)
        Me.GrDatos.Controls.Add(Me.L_CoDiametro)
        Me.GrDatos.Controls.Add(Me.CoDiametro)
        Me.GrDatos.Controls.Add(Me.U_CoDiametro)
        Me.GrDatos.Controls.Add(Me.BAcero)
        Me.GrDatos.Controls.Add(Me.L_fyd)
        Me.GrDatos.Controls.Add(Me.LFyd)
        Me.GrDatos.Location = New System.Drawing.Point(8, 8)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(330, 205)
        Me.GrDatos.TabIndex = 0
        Me.GrDatos.Text = "Datos"
        '
        'L_TVd_kN
        '
        Me.L_TVd_kN.AutoSize = True
        Me.L_TVd_kN.Location = New System.Drawing.Point(10, 23)
        Me.L_TVd_kN.Name = "L_TVd_kN"
        Me.L_TVd_kN.TabIndex = 1
        Me.L_TVd_kN.Text = "Cortante de cálculo en el apoyo Vd"
        '
        'TVd_kN
        '
        Me.TVd_kN.Location = New System.Drawing.Point(200, 20)
        Me.TVd_kN.Name = "TVd_kN"
        Me.TVd_kN.Size = New System.Drawing.Size(80, 20)
        Me.TVd_kN.TabIndex = 2
        '
        'U_TVd_kN
        '
        Me.U_TVd_kN.AutoSize = True
        Me.U_TVd_kN.Location = New System.Drawing.Point(285, 23)
        Me.U_TVd_kN.Name = "U_TVd_kN"
        Me.U_TVd_kN.TabIndex = 3
        Me.U_TVd_kN.Text = "kN"
        '
        'L_TVs_kN
        '
        Me.L_TVs_kN.AutoSize = True
        Me.L_TVs_kN.Location = New System.Drawing.Point(10, 49)
        Me.L_TVs_kN.Name = "L_TVs_kN"
        Me.L_TVs_kN.TabIndex = 4
        Me.L_TVs_kN.Text = "Contribución de los cercos Vsu"
        '
        'TVs_kN
        '
        Me.TVs_kN.Location = New System.Drawing.Point(200, 46)
        Me.TVs_kN.Name = "TVs_kN"
        Me.TVs_kN.Size = New System.Drawing.Size(80, 20)
        Me.TVs_kN.TabIndex = 5
        '
        'U_TVs_kN
        '
        Me.U_TVs_kN.AutoSize = True
        Me.U_TVs_kN.Location = New System.Drawing.Point(285, 49)
        Me.U_TVs_kN.Name = "U_TVs_kN"
        Me.U_TVs_kN.TabIndex = 6
        Me.U_TVs_kN.Text = "kN"
        '
        'L_TTetaGrados
        '
        Me.L_TTetaGrados.AutoSize = True
        Me.L_TTetaGrados.Location = New System.Drawing.Point(10, 75)
        Me.L_TTetaGrados.Name = "L_TTetaGrados"
        Me.L_TTetaGrados.TabIndex = 7
        Me.L_TTetaGrados.Text = "Ángulo de las bielas θ"
        '
        'TTetaGrados
        '
        Me.TTetaGrados.Location = New System.Drawing.Point(200, 72)
        Me.TTetaGrados.Name = "TTetaGrados"
        Me.TTetaGrados.Size = New System.Drawing.Size(80, 20)
        Me.TTetaGrados.TabIndex = 8
        Me.TTetaGrados.Text = "45"
        '
        'U_TTetaGrados
        '
        Me.U_TTetaGrados.AutoSize = True
        Me.U_TTetaGrados.Location = New System.Drawing.Point(285, 75)
        Me.U_TTetaGrados.Name = "U_TTetaGrados"
        Me.U_TTetaGrados.TabIndex = 9
        Me.U_TTetaGrados.Text = "º"
        '
        'L_TAlfaGrados
        '
        Me.L_TAlfaGrados.AutoSize = True
        Me.L_TAlfaGrados.Location = New System.Drawing.Point(10, 101)
        Me.L_TAlfaGrados.Name = "L_TAlfaGrados"
        Me.L_TAlfaGrados.TabIndex = 10
        Me.L_TAlfaGrados.Text = "Ángulo de los cercos α"
        '
        'TAlfaGrados
        '
        Me.TAlfaGrados.Location = New System.Drawing.Point(200, 98)
        Me.TAlfaGrados.Name = "TAlfaGrados"
        Me.TAlfaGrados.Size = New System.Drawing.Size(80, 20)
        Me.TAlfaGrados.TabIndex = 11
        Me.TAlfaGrados.Text = "90"
        '
        'U_TAlfaGrados
        '
        Me.U_TAlfaGrados.AutoSize = True
        Me.U_TAlfaGrados.Location = New System.Drawing.Point(285, 101)
        Me.U_TAlfaGrados.Name = "U_TAlfaGrados"
        Me.U_TAlfaGrados.TabIndex = 12
        Me.U_TAlfaGrados.Text = "º"
        '
        'L_CoSituacion
        '
        Me.L_CoSituacion.AutoSize = True
        Me.L_CoSituacion.Location = New System.Drawing.Point(10, 127)
        Me.L_CoSituacion.Name = "L_CoSituacion"
        Me.L_CoSituacion.TabIndex = 13
        Me.L_CoSituacion.Text = "Situación de proyecto"
        '
        'CoSituacion
        '
        Me.CoSituacion.Location = New System.Drawing.Point(200, 124)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(80, 20)
        Me.CoSituacion.TabIndex = 14
        '
        'L_CoDiametro
        '
        Me.L_CoDiametro.AutoSize = True
        Me.L_CoDiametro.Location = New System.Drawing.Point(10, 153)
        Me.L_CoDiametro.Name = "L_CoDiametro"
        Me.L_CoDiametro.TabIndex = 15
        Me.L_CoDiametro.Text = "Diámetro de las barras"
        '
        'CoDiametro
        '
        Me.CoDiametro.Location = New System.Drawing.Point(200, 150)
        Me.CoDiametro.Name = "CoDiametro"
        Me.CoDiametro.Size = New System.Drawing.Size(80, 20)
        Me.CoDiametro.TabIndex = 16
        Me.CoDiametro.Text = "16"
        '
        'U_CoDiametro
        '
        Me.U_CoDiametro.AutoSize = True
        Me.U_CoDiametro.Location = New System.Drawing.Point(285, 153)
        Me.U_CoDiametro.Name = "U_CoDiametro"
        Me.U_CoDiametro.TabIndex = 17
        Me.U_CoDiametro.Text = "mm"
        '
        'BAcero
        '
        Me.BAcero.Location = New System.Drawing.Point(12, 178)
        Me.BAcero.Name = "BAcero"
        Me.BAcero.Size = New System.Drawing.Size(150, 24)
        Me.BAcero.TabIndex = 18
        Me.BAcero.Text = "Acero"
        '
        'L_fyd
        '
        Me.L_fyd.AutoSize = True
        Me.L_fyd.Location = New System.Drawing.Point(170, 183)
        Me.L_fyd.Name = "L_fyd"
        Me.L_fyd.TabIndex = 19
        Me.L_fyd.Text = "fyd (N/mm²)"
        '
        'LFyd
        '
        Me.LFyd.AutoSize = True
        Me.LFyd.Location = New System.Drawing.Point(250, 183)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.TabIndex = 20
        Me.LFyd.Text = ""
        '
        'GrResultados
        '
        Me.GrResultados.Controls.Add(Me.L_LIncT)
        Me.GrResultados.Controls.Add(Me.LIncT)
        Me.GrResultados.Controls.Add(Me.U_LIncT)
        Me.GrResultados.Controls.Add(Me.L_LAs)
        Me.GrResultados.Controls.Add(Me.LAs)
        Me.GrResultados.Controls.Add(Me.U_LAs)
        Me.GrResultados.Controls.Add(Me.L_LNRedondos)
        Me.GrResultados.Controls.Add(Me.LNRedondos)
        Me.GrResultados.Location = New System.Drawing.Point(8, 220)
        Me.GrResultados.Name = "GrResultados"
        Me.GrResultados.Size = New System.Drawing.Size(330, 105)
        Me.GrResultados.TabIndex = 21
        Me.GrResultados.Text = "Armadura longitudinal a anclar en el apoyo"
        '
        'L_LIncT
        '
        Me.L_LIncT.AutoSize = True
        Me.L_LIncT.Location = New System.Drawing.Point(10, 23)
        Me.L_LIncT.Name = "L_LIncT"
        Me.L_LIncT.TabIndex = 22
        Me.L_LIncT.Text = "Tracción a anclar T"
        '
        'LIncT
        '
        Me.LIncT.Location = New System.Drawing.Point(200, 20)
        Me.LIncT.Name = "LIncT"
        Me.LIncT.Size = New System.Drawing.Size(80, 20)
        Me.LIncT.TabIndex = 23
        Me.LIncT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIncT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LIncT
        '
        Me.U_LIncT.AutoSize = True
        Me.U_LIncT.Location = New System.Drawing.Point(285, 23)
        Me.U_LIncT.Name = "U_LIncT"
        Me.U_LIncT.TabIndex = 24
        Me.U_LIncT.Text = "kN"
        '
        'L_LAs
        '
        Me.L_LAs.AutoSize = True
        Me.L_LAs.Location = New System.Drawing.Point(10, 49)
        Me.L_LAs.Name = "L_LAs"
        Me.L_LAs.TabIndex = 25
        Me.L_LAs.Text = "Armadura necesaria As"
        '
        'LAs
        '
        Me.LAs.Location = New System.Drawing.Point(200, 46)
        Me.LAs.Name = "LAs"
        Me.LAs.Size = New System.Drawing.Size(80, 20)
        Me.LAs.TabIndex = 26
        Me.LAs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LAs
        '
        Me.U_LAs.AutoSize = True
        Me.U_LAs.Location = New System.Drawing.Point(285, 49)
        Me.U_LAs.Name = "U_LAs"
        Me.U_LAs.TabIndex = 27
        Me.U_LAs.Text = "cm²"
        '
        'L_LNRedondos
        '
        Me.L_LNRedondos.AutoSize = True
        Me.L_LNRedondos.Location = New System.Drawing.Point(10, 75)
        Me.L_LNRedondos.Name = "L_LNRedondos"
        Me.L_LNRedondos.TabIndex = 28
        Me.L_LNRedondos.Text = "Número de barras"
        '
        'LNRedondos
        '
        Me.LNRedondos.Location = New System.Drawing.Point(200, 72)
        Me.LNRedondos.Name = "LNRedondos"
        Me.LNRedondos.Size = New System.Drawing.Size(80, 20)
        Me.LNRedondos.TabIndex = 29
        Me.LNRedondos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRedondos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BCalcular
        '
        Me.BCalcular.Location = New System.Drawing.Point(76, 334)
        Me.BCalcular.Name = "BCalcular"
        Me.BCalcular.Size = New System.Drawing.Size(125, 28)
        Me.BCalcular.TabIndex = 30
        Me.BCalcular.Text = "&Calcular"
        '
        'BCerrar
        '
        Me.BCerrar.Location = New System.Drawing.Point(213, 334)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(125, 28)
        Me.BCerrar.TabIndex = 31
        Me.BCerrar.Text = "C&errar"
        '
        'FApoyos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 372)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.GrResultados)
        Me.Controls.Add(Me.BCalcular)
        Me.Controls.Add(Me.BCerrar)
        Me.Name = "FApoyos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Apoyo simple (EHE-08 art. 44.2.3.4.2)"
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GrResultados.ResumeLayout(False)
        Me.GrResultados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents L_TVd_kN As System.Windows.Forms.Label
    Friend WithEvents TVd_kN As System.Windows.Forms.TextBox
    Friend WithEvents U_TVd_kN As System.Windows.Forms.Label
    Friend WithEvents L_TVs_kN As System.Windows.Forms.Label
    Friend WithEvents TVs_kN As System.Windows.Forms.TextBox
    Friend WithEvents U_TVs_kN As System.Windows.Forms.Label
    Friend WithEvents L_TTetaGrados As System.Windows.Forms.Label
    Friend WithEvents TTetaGrados As System.Windows.Forms.TextBox
    Friend WithEvents U_TTetaGrados As System.Windows.Forms.Label
    Friend WithEvents L_TAlfaGrados As System.Windows.Forms.Label
    Friend WithEvents TAlfaGrados As System.Windows.Forms.TextBox
    Friend WithEvents U_TAlfaGrados As System.Windows.Forms.Label
    Friend WithEvents L_CoSituacion As System.Windows.Forms.Label
    Friend WithEvents CoSituacion As System.Windows.Forms.ComboBox
    Friend WithEvents L_CoDiametro As System.Windows.Forms.Label
    Friend WithEvents CoDiametro As System.Windows.Forms.ComboBox
    Friend WithEvents U_CoDiametro As System.Windows.Forms.Label
    Friend WithEvents BAcero As System.Windows.Forms.Button
    Friend WithEvents L_fyd As System.Windows.Forms.Label
    Friend WithEvents LFyd As System.Windows.Forms.Label
    Friend WithEvents GrResultados As System.Windows.Forms.GroupBox
    Friend WithEvents L_LIncT As System.Windows.Forms.Label
    Friend WithEvents LIncT As System.Windows.Forms.Label
    Friend WithEvents U_LIncT As System.Windows.Forms.Label
    Friend WithEvents L_LAs As System.Windows.Forms.Label
    Friend WithEvents LAs As System.Windows.Forms.Label
    Friend WithEvents U_LAs As System.Windows.Forms.Label
    Friend WithEvents L_LNRedondos As System.Windows.Forms.Label
    Friend WithEvents LNRedondos As System.Windows.Forms.Label
    Friend WithEvents BCalcular As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
