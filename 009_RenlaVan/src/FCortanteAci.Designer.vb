<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCortanteAci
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
        Me.L_TVu_kN = New System.Windows.Forms.Label()
        Me.TVu_kN = New System.Windows.Forms.TextBox()
        Me.U_TVu_kN = New System.Windows.Forms.Label()
        Me.L_Tbw_m = New System.Windows.Forms.Label()
        Me.Tbw_m = New System.Windows.Forms.TextBox()
        Me.U_Tbw_m = New System.Windows.Forms.Label()
        Me.L_Th_m = New System.Windows.Forms.Label()
        Me.Th_m = New System.Windows.Forms.TextBox()
        Me.U_Th_m = New System.Windows.Forms.Label()
        Me.L_Td_m = New System.Windows.Forms.Label()
        Me.Td_m = New System.Windows.Forms.TextBox()
        Me.U_Td_m = New System.Windows.Forms.Label()
        Me.L_CoDiametroCercos = New System.Windows.Forms.Label()
        Me.CoDiametroCercos = New System.Windows.Forms.ComboBox()
        Me.U_CoDiametroCercos = New System.Windows.Forms.Label()
        Me.L_TNRamas = New System.Windows.Forms.Label()
        Me.TNRamas = New System.Windows.Forms.TextBox()
        Me.GrPretensado = New System.Windows.Forms.GroupBox()
        Me.ChPretensado = New System.Windows.Forms.CheckBox()
        Me.L_TAps = New System.Windows.Forms.Label()
        Me.TAps = New System.Windows.Forms.TextBox()
        Me.U_TAps = New System.Windows.Forms.Label()
        Me.L_Tdp_m = New System.Windows.Forms.Label()
        Me.Tdp_m = New System.Windows.Forms.TextBox()
        Me.U_Tdp_m = New System.Windows.Forms.Label()
        Me.L_TVd_kN = New System.Windows.Forms.Label()
        Me.TVd_kN = New System.Windows.Forms.TextBox()
        Me.U_TVd_kN = New System.Windows.Forms.Label()
        Me.L_TVp_kN = New System.Windows.Forms.Label()
        Me.TVp_kN = New System.Windows.Forms.TextBox()
        Me.U_TVp_kN = New System.Windows.Forms.Label()
        Me.L_TMu_mkN = New System.Windows.Forms.Label()
        Me.TMu_mkN = New System.Windows.Forms.TextBox()
        Me.U_TMu_mkN = New System.Windows.Forms.Label()
        Me.L_TMd_mkN = New System.Windows.Forms.Label()
        Me.TMd_mkN = New System.Windows.Forms.TextBox()
        Me.U_TMd_mkN = New System.Windows.Forms.Label()
        Me.L_TAchf_m2 = New System.Windows.Forms.Label()
        Me.TAchf_m2 = New System.Windows.Forms.TextBox()
        Me.U_TAchf_m2 = New System.Windows.Forms.Label()
        Me.L_TYchf_m = New System.Windows.Forms.Label()
        Me.TYchf_m = New System.Windows.Forms.TextBox()
        Me.U_TYchf_m = New System.Windows.Forms.Label()
        Me.L_TIchf_m4 = New System.Windows.Forms.Label()
        Me.TIchf_m4 = New System.Windows.Forms.TextBox()
        Me.U_TIchf_m4 = New System.Windows.Forms.Label()
        Me.L_TPinf_kN = New System.Windows.Forms.Label()
        Me.TPinf_kN = New System.Windows.Forms.TextBox()
        Me.U_TPinf_kN = New System.Windows.Forms.Label()
        Me.L_Tdb_mm = New System.Windows.Forms.Label()
        Me.Tdb_mm = New System.Windows.Forms.TextBox()
        Me.U_Tdb_mm = New System.Windows.Forms.Label()
        Me.L_TLx_m = New System.Windows.Forms.Label()
        Me.TLx_m = New System.Windows.Forms.TextBox()
        Me.U_TLx_m = New System.Windows.Forms.Label()
        Me.BMaterial = New System.Windows.Forms.Button()
        Me.LMaterial = New System.Windows.Forms.Label()
        Me.GrResultados = New System.Windows.Forms.GroupBox()
        Me.L_LVc = New System.Windows.Forms.Label()
        Me.LVc = New System.Windows.Forms.Label()
        Me.U_LVc = New System.Windows.Forms.Label()
        Me.L_LVci = New System.Windows.Forms.Label()
        Me.LVci = New System.Windows.Forms.Label()
        Me.U_LVci = New System.Windows.Forms.Label()
        Me.L_LVcw = New System.Windows.Forms.Label()
        Me.LVcw = New System.Windows.Forms.Label()
        Me.U_LVcw = New System.Windows.Forms.Label()
        Me.L_LVs = New System.Windows.Forms.Label()
        Me.LVs = New System.Windows.Forms.Label()
        Me.U_LVs = New System.Windows.Forms.Label()
        Me.L_LVsMax = New System.Windows.Forms.Label()
        Me.LVsMax = New System.Windows.Forms.Label()
        Me.U_LVsMax = New System.Windows.Forms.Label()
        Me.L_LAsv = New System.Windows.Forms.Label()
        Me.LAsv = New System.Windows.Forms.Label()
        Me.U_LAsv = New System.Windows.Forms.Label()
        Me.L_LAsMin = New System.Windows.Forms.Label()
        Me.LAsMin = New System.Windows.Forms.Label()
        Me.U_LAsMin = New System.Windows.Forms.Label()
        Me.L_LAsNec = New System.Windows.Forms.Label()
        Me.LAsNec = New System.Windows.Forms.Label()
        Me.U_LAsNec = New System.Windows.Forms.Label()
        Me.L_LSeparacion = New System.Windows.Forms.Label()
        Me.LSeparacion = New System.Windows.Forms.Label()
        Me.U_LSeparacion = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.BCalcular = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.GrDatos.SuspendLayout()
        Me.GrPretensado.SuspendLayout()
        Me.GrResultados.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrDatos
        '
        Me.GrDatos.Controls.Add(Me.L_TVu_kN)
        Me.GrDatos.Controls.Add(Me.TVu_kN)
        Me.GrDatos.Controls.Add(Me.U_TVu_kN)
        Me.GrDatos.Controls.Add(Me.L_Tbw_m)
        Me.GrDatos.Controls.Add(Me.Tbw_m)
        Me.GrDatos.Controls.Add(Me.U_Tbw_m)
        Me.GrDatos.Controls.Add(Me.L_Th_m)
        Me.GrDatos.Controls.Add(Me.Th_m)
        Me.GrDatos.Controls.Add(Me.U_Th_m)
        Me.GrDatos.Controls.Add(Me.L_Td_m)
        Me.GrDatos.Controls.Add(Me.Td_m)
        Me.GrDatos.Controls.Add(Me.U_Td_m)
        Me.GrDatos.Controls.Add(Me.L_CoDiametroCercos)
        Me.GrDatos.Controls.Add(Me.CoDiametroCercos)
        Me.GrDatos.Controls.Add(Me.U_CoDiametroCercos)
        Me.GrDatos.Controls.Add(Me.L_TNRamas)
        Me.GrDatos.Controls.Add(Me.TNRamas)
        Me.GrDatos.Location = New System.Drawing.Point(8, 8)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(300, 200)
        Me.GrDatos.TabIndex = 0
        Me.GrDatos.Text = "Sección y esfuerzos"
        '
        'L_TVu_kN
        '
        Me.L_TVu_kN.AutoSize = True
        Me.L_TVu_kN.Location = New System.Drawing.Point(10, 23)
        Me.L_TVu_kN.Name = "L_TVu_kN"
        Me.L_TVu_kN.TabIndex = 1
        Me.L_TVu_kN.Text = "Cortante mayorado Vu"
        '
        'TVu_kN
        '
        Me.TVu_kN.Location = New System.Drawing.Point(160, 20)
        Me.TVu_kN.Name = "TVu_kN"
        Me.TVu_kN.Size = New System.Drawing.Size(80, 20)
        Me.TVu_kN.TabIndex = 2
        '
        'U_TVu_kN
        '
        Me.U_TVu_kN.AutoSize = True
        Me.U_TVu_kN.Location = New System.Drawing.Point(245, 23)
        Me.U_TVu_kN.Name = "U_TVu_kN"
        Me.U_TVu_kN.TabIndex = 3
        Me.U_TVu_kN.Text = "kN"
        '
        'L_Tbw_m
        '
        Me.L_Tbw_m.AutoSize = True
        Me.L_Tbw_m.Location = New System.Drawing.Point(10, 49)
        Me.L_Tbw_m.Name = "L_Tbw_m"
        Me.L_Tbw_m.TabIndex = 4
        Me.L_Tbw_m.Text = "Ancho del alma bw"
        '
        'Tbw_m
        '
        Me.Tbw_m.Location = New System.Drawing.Point(160, 46)
        Me.Tbw_m.Name = "Tbw_m"
        Me.Tbw_m.Size = New System.Drawing.Size(80, 20)
        Me.Tbw_m.TabIndex = 5
        '
        'U_Tbw_m
        '
        Me.U_Tbw_m.AutoSize = True
        Me.U_Tbw_m.Location = New System.Drawing.Point(245, 49)
        Me.U_Tbw_m.Name = "U_Tbw_m"
        Me.U_Tbw_m.TabIndex = 6
        Me.U_Tbw_m.Text = "m"
        '
        'L_Th_m
        '
        Me.L_Th_m.AutoSize = True
        Me.L_Th_m.Location = New System.Drawing.Point(10, 75)
        Me.L_Th_m.Name = "L_Th_m"
        Me.L_Th_m.TabIndex = 7
        Me.L_Th_m.Text = "Canto total h"
        '
        'Th_m
        '
        Me.Th_m.Location = New System.Drawing.Point(160, 72)
        Me.Th_m.Name = "Th_m"
        Me.Th_m.Size = New System.Drawing.Size(80, 20)
        Me.Th_m.TabIndex = 8
        '
        'U_Th_m
        '
        Me.U_Th_m.AutoSize = True
        Me.U_Th_m.Location = New System.Drawing.Point(245, 75)
        Me.U_Th_m.Name = "U_Th_m"
        Me.U_Th_m.TabIndex = 9
        Me.U_Th_m.Text = "m"
        '
        'L_Td_m
        '
        Me.L_Td_m.AutoSize = True
        Me.L_Td_m.Location = New System.Drawing.Point(10, 101)
        Me.L_Td_m.Name = "L_Td_m"
        Me.L_Td_m.TabIndex = 10
        Me.L_Td_m.Text = "Canto útil d"
        '
        'Td_m
        '
        Me.Td_m.Location = New System.Drawing.Point(160, 98)
        Me.Td_m.Name = "Td_m"
        Me.Td_m.Size = New System.Drawing.Size(80, 20)
        Me.Td_m.TabIndex = 11
        '
        'U_Td_m
        '
        Me.U_Td_m.AutoSize = True
        Me.U_Td_m.Location = New System.Drawing.Point(245, 101)
        Me.U_Td_m.Name = "U_Td_m"
        Me.U_Td_m.TabIndex = 12
        Me.U_Td_m.Text = "m"
        '
        'L_CoDiametroCercos
        '
        Me.L_CoDiametroCercos.AutoSize = True
        Me.L_CoDiametroCercos.Location = New System.Drawing.Point(10, 127)
        Me.L_CoDiametroCercos.Name = "L_CoDiametroCercos"
        Me.L_CoDiametroCercos.TabIndex = 13
        Me.L_CoDiametroCercos.Text = "Diámetro de cercos"
        '
        'CoDiametroCercos
        '
        Me.CoDiametroCercos.Location = New System.Drawing.Point(160, 124)
        Me.CoDiametroCercos.Name = "CoDiametroCercos"
        Me.CoDiametroCercos.Size = New System.Drawing.Size(80, 20)
        Me.CoDiametroCercos.TabIndex = 14
        Me.CoDiametroCercos.Text = "8"
        '
        'U_CoDiametroCercos
        '
        Me.U_CoDiametroCercos.AutoSize = True
        Me.U_CoDiametroCercos.Location = New System.Drawing.Point(245, 127)
        Me.U_CoDiametroCercos.Name = "U_CoDiametroCercos"
        Me.U_CoDiametroCercos.TabIndex = 15
        Me.U_CoDiametroCercos.Text = "mm"
        '
        'L_TNRamas
        '
        Me.L_TNRamas.AutoSize = True
        Me.L_TNRamas.Location = New System.Drawing.Point(10, 153)
        Me.L_TNRamas.Name = "L_TNRamas"
        Me.L_TNRamas.TabIndex = 16
        Me.L_TNRamas.Text = "Número de ramas"
        '
        'TNRamas
        '
        Me.TNRamas.Location = New System.Drawing.Point(160, 150)
        Me.TNRamas.Name = "TNRamas"
        Me.TNRamas.Size = New System.Drawing.Size(80, 20)
        Me.TNRamas.TabIndex = 17
        Me.TNRamas.Text = "2"
        '
        'GrPretensado
        '
        Me.GrPretensado.Controls.Add(Me.ChPretensado)
        Me.GrPretensado.Controls.Add(Me.L_TAps)
        Me.GrPretensado.Controls.Add(Me.TAps)
        Me.GrPretensado.Controls.Add(Me.U_TAps)
        Me.GrPretensado.Controls.Add(Me.L_Tdp_m)
        Me.GrPretensado.Controls.Add(Me.Tdp_m)
        Me.GrPretensado.Controls.Add(Me.U_Tdp_m)
        Me.GrPretensado.Controls.Add(Me.L_TVd_kN)
        Me.GrPretensado.Controls.Add(Me.TVd_kN)
        Me.GrPretensado.Controls.Add(Me.U_TVd_kN)
        Me.GrPretensado.Controls.Add(Me.L_TVp_kN)
        Me.GrPretensado.Controls.Add(Me.TVp_kN)
        Me.GrPretensado.Controls.Add(Me.U_TVp_kN)
        Me.GrPretensado.Controls.Add(Me.L_TMu_mkN)
        Me.GrPretensado.Controls.Add(Me.TMu_mkN)
        Me.GrPretensado.Controls.Add(Me.U_TMu_mkN)
        Me.GrPretensado.Controls.Add(Me.L_TMd_mkN)
        Me.GrPretensado.Controls.Add(Me.TMd_mkN)
        Me.GrPretensado.Controls.Add(Me.U_TMd_mkN)
        Me.GrPretensado.Controls.Add(Me.L_TAchf_m2)
        Me.GrPretensado.Controls.Add(Me.TAchf_m2)
        Me.GrPretensado.Controls.Add(Me.U_TAchf_m2)
        Me.GrPretensado.Controls.Add(Me.L_TYchf_m)
        Me.GrPretensado.Controls.Add(Me.TYchf_m)
        Me.GrPretensado.Controls.Add(Me.U_TYchf_m)
        Me.GrPretensado.Controls.Add(Me.L_TIchf_m4)
        Me.GrPretensado.Controls.Add(Me.TIchf_m4)
        Me.GrPretensado.Controls.Add(Me.U_TIchf_m4)
        Me.GrPretensado.Controls.Add(Me.L_TPinf_kN)
        Me.GrPretensado.Controls.Add(Me.TPinf_kN)
        Me.GrPretensado.Controls.Add(Me.U_TPinf_kN)
        Me.GrPretensado.Controls.Add(Me.L_Tdb_mm)
        Me.GrPretensado.Controls.Add(Me.Tdb_mm)
        Me.GrPretensado.Controls.Add(Me.U_Tdb_mm)
        Me.GrPretensado.Controls.Add(Me.L_TLx_m)
        Me.GrPretensado.Controls.Add(Me.TLx_m)
        Me.GrPretensado.Controls.Add(Me.U_TLx_m)
        Me.GrPretensado.Location = New System.Drawing.Point(316, 8)
        Me.GrPretensado.Name = "GrPretensado"
        Me.GrPretensado.Size = New System.Drawing.Size(300, 330)
        Me.GrPretensado.TabIndex = 18
        Me.GrPretensado.Text = "Pretensado"
        '
        'ChPretensado
        '
        Me.ChPretensado.AutoSize = True
        Me.ChPretensado.Location = New System.Drawing.Point(12, 20)
        Me.ChPretensado.Name = "ChPretensado"
        Me.ChPretensado.TabIndex = 19
        Me.ChPretensado.Text = "Sección pretensada"
        '
        'L_TAps
        '
        Me.L_TAps.AutoSize = True
        Me.L_TAps.Location = New System.Drawing.Point(10, 47)
        Me.L_TAps.Name = "L_TAps"
        Me.L_TAps.TabIndex = 20
        Me.L_TAps.Text = "Armadura activa Aps"
        '
        'TAps
        '
        Me.TAps.Location = New System.Drawing.Point(190, 44)
        Me.TAps.Name = "TAps"
        Me.TAps.Size = New System.Drawing.Size(65, 20)
        Me.TAps.TabIndex = 21
        '
        'U_TAps
        '
        Me.U_TAps.AutoSize = True
        Me.U_TAps.Location = New System.Drawing.Point(260, 47)
        Me.U_TAps.Name = "U_TAps"
        Me.U_TAps.TabIndex = 22
        Me.U_TAps.Text = "cm²"
        '
        'L_Tdp_m
        '
        Me.L_Tdp_m.AutoSize = True
        Me.L_Tdp_m.Location = New System.Drawing.Point(10, 70)
        Me.L_Tdp_m.Name = "L_Tdp_m"
        Me.L_Tdp_m.TabIndex = 23
        Me.L_Tdp_m.Text = "Canto útil activa dp"
        '
        'Tdp_m
        '
        Me.Tdp_m.Location = New System.Drawing.Point(190, 67)
        Me.Tdp_m.Name = "Tdp_m"
        Me.Tdp_m.Size = New System.Drawing.Size(65, 20)
        Me.Tdp_m.TabIndex = 24
        '
        'U_Tdp_m
        '
        Me.U_Tdp_m.AutoSize = True
        Me.U_Tdp_m.Location = New System.Drawing.Point(260, 70)
        Me.U_Tdp_m.Name = "U_Tdp_m"
        Me.U_Tdp_m.TabIndex = 25
        Me.U_Tdp_m.Text = "m"
        '
        'L_TVd_kN
        '
        Me.L_TVd_kN.AutoSize = True
        Me.L_TVd_kN.Location = New System.Drawing.Point(10, 93)
        Me.L_TVd_kN.Name = "L_TVd_kN"
        Me.L_TVd_kN.TabIndex = 26
        Me.L_TVd_kN.Text = "Cortante peso propio Vd"
        '
        'TVd_kN
        '
        Me.TVd_kN.Location = New System.Drawing.Point(190, 90)
        Me.TVd_kN.Name = "TVd_kN"
        Me.TVd_kN.Size = New System.Drawing.Size(65, 20)
        Me.TVd_kN.TabIndex = 27
        '
        'U_TVd_kN
        '
        Me.U_TVd_kN.AutoSize = True
        Me.U_TVd_kN.Location = New System.Drawing.Point(260, 93)
        Me.U_TVd_kN.Name = "U_TVd_kN"
        Me.U_TVd_kN.TabIndex = 28
        Me.U_TVd_kN.Text = "kN"
        '
        'L_TVp_kN
        '
        Me.L_TVp_kN.AutoSize = True
        Me.L_TVp_kN.Location = New System.Drawing.Point(10, 116)
        Me.L_TVp_kN.Name = "L_TVp_kN"
        Me.L_TVp_kN.TabIndex = 29
        Me.L_TVp_kN.Text = "Componente vertical pretensado Vp"
        '
        'TVp_kN
        '
        Me.TVp_kN.Location = New System.Drawing.Point(190, 113)
        Me.TVp_kN.Name = "TVp_kN"
        Me.TVp_kN.Size = New System.Drawing.Size(65, 20)
        Me.TVp_kN.TabIndex = 30
        '
        'U_TVp_kN
        '
        Me.U_TVp_kN.AutoSize = True
        Me.U_TVp_kN.Location = New System.Drawing.Point(260, 116)
        Me.U_TVp_kN.Name = "U_TVp_kN"
        Me.U_TVp_kN.TabIndex = 31
        Me.U_TVp_kN.Text = "kN"
        '
        'L_TMu_mkN
        '
        Me.L_TMu_mkN.AutoSize = True
        Me.L_TMu_mkN.Location = New System.Drawing.Point(10, 139)
        Me.L_TMu_mkN.Name = "L_TMu_mkN"
        Me.L_TMu_mkN.TabIndex = 32
        Me.L_TMu_mkN.Text = "Momento mayorado Mu"
        '
        'TMu_mkN
        '
        Me.TMu_mkN.Location = New System.Drawing.Point(190, 136)
        Me.TMu_mkN.Name = "TMu_mkN"
        Me.TMu_mkN.Size = New System.Drawing.Size(65, 20)
        Me.TMu_mkN.TabIndex = 33
        '
        'U_TMu_mkN
        '
        Me.U_TMu_mkN.AutoSize = True
        Me.U_TMu_mkN.Location = New System.Drawing.Point(260, 139)
        Me.U_TMu_mkN.Name = "U_TMu_mkN"
        Me.U_TMu_mkN.TabIndex = 34
        Me.U_TMu_mkN.Text = "m·kN"
        '
        'L_TMd_mkN
        '
        Me.L_TMd_mkN.AutoSize = True
        Me.L_TMd_mkN.Location = New System.Drawing.Point(10, 162)
        Me.L_TMd_mkN.Name = "L_TMd_mkN"
        Me.L_TMd_mkN.TabIndex = 35
        Me.L_TMd_mkN.Text = "Momento peso propio Md"
        '
        'TMd_mkN
        '
        Me.TMd_mkN.Location = New System.Drawing.Point(190, 159)
        Me.TMd_mkN.Name = "TMd_mkN"
        Me.TMd_mkN.Size = New System.Drawing.Size(65, 20)
        Me.TMd_mkN.TabIndex = 36
        '
        'U_TMd_mkN
        '
        Me.U_TMd_mkN.AutoSize = True
        Me.U_TMd_mkN.Location = New System.Drawing.Point(260, 162)
        Me.U_TMd_mkN.Name = "U_TMd_mkN"
        Me.U_TMd_mkN.TabIndex = 37
        Me.U_TMd_mkN.Text = "m·kN"
        '
        'L_TAchf_m2
        '
        Me.L_TAchf_m2.AutoSize = True
        Me.L_TAchf_m2.Location = New System.Drawing.Point(10, 185)
        Me.L_TAchf_m2.Name = "L_TAchf_m2"
        Me.L_TAchf_m2.TabIndex = 38
        Me.L_TAchf_m2.Text = "Área sección Achf"
        '
        'TAchf_m2
        '
        Me.TAchf_m2.Location = New System.Drawing.Point(190, 182)
        Me.TAchf_m2.Name = "TAchf_m2"
        Me.TAchf_m2.Size = New System.Drawing.Size(65, 20)
        Me.TAchf_m2.TabIndex = 39
        '
        'U_TAchf_m2
        '
        Me.U_TAchf_m2.AutoSize = True
        Me.U_TAchf_m2.Location = New System.Drawing.Point(260, 185)
        Me.U_TAchf_m2.Name = "U_TAchf_m2"
        Me.U_TAchf_m2.TabIndex = 40
        Me.U_TAchf_m2.Text = "m²"
        '
        'L_TYchf_m
        '
        Me.L_TYchf_m.AutoSize = True
        Me.L_TYchf_m.Location = New System.Drawing.Point(10, 208)
        Me.L_TYchf_m.Name = "L_TYchf_m"
        Me.L_TYchf_m.TabIndex = 41
        Me.L_TYchf_m.Text = "Distancia c.d.g. a fibra traccionada"
        '
        'TYchf_m
        '
        Me.TYchf_m.Location = New System.Drawing.Point(190, 205)
        Me.TYchf_m.Name = "TYchf_m"
        Me.TYchf_m.Size = New System.Drawing.Size(65, 20)
        Me.TYchf_m.TabIndex = 42
        '
        'U_TYchf_m
        '
        Me.U_TYchf_m.AutoSize = True
        Me.U_TYchf_m.Location = New System.Drawing.Point(260, 208)
        Me.U_TYchf_m.Name = "U_TYchf_m"
        Me.U_TYchf_m.TabIndex = 43
        Me.U_TYchf_m.Text = "m"
        '
        'L_TIchf_m4
        '
        Me.L_TIchf_m4.AutoSize = True
        Me.L_TIchf_m4.Location = New System.Drawing.Point(10, 231)
        Me.L_TIchf_m4.Name = "L_TIchf_m4"
        Me.L_TIchf_m4.TabIndex = 44
        Me.L_TIchf_m4.Text = "Inercia Ichf"
        '
        'TIchf_m4
        '
        Me.TIchf_m4.Location = New System.Drawing.Point(190, 228)
        Me.TIchf_m4.Name = "TIchf_m4"
        Me.TIchf_m4.Size = New System.Drawing.Size(65, 20)
        Me.TIchf_m4.TabIndex = 45
        '
        'U_TIchf_m4
        '
        Me.U_TIchf_m4.AutoSize = True
        Me.U_TIchf_m4.Location = New System.Drawing.Point(260, 231)
        Me.U_TIchf_m4.Name = "U_TIchf_m4"
        Me.U_TIchf_m4.TabIndex = 46
        Me.U_TIchf_m4.Text = "m⁴"
        '
        'L_TPinf_kN
        '
        Me.L_TPinf_kN.AutoSize = True
        Me.L_TPinf_kN.Location = New System.Drawing.Point(10, 254)
        Me.L_TPinf_kN.Name = "L_TPinf_kN"
        Me.L_TPinf_kN.TabIndex = 47
        Me.L_TPinf_kN.Text = "Pretensado final Pinf"
        '
        'TPinf_kN
        '
        Me.TPinf_kN.Location = New System.Drawing.Point(190, 251)
        Me.TPinf_kN.Name = "TPinf_kN"
        Me.TPinf_kN.Size = New System.Drawing.Size(65, 20)
        Me.TPinf_kN.TabIndex = 48
        '
        'U_TPinf_kN
        '
        Me.U_TPinf_kN.AutoSize = True
        Me.U_TPinf_kN.Location = New System.Drawing.Point(260, 254)
        Me.U_TPinf_kN.Name = "U_TPinf_kN"
        Me.U_TPinf_kN.TabIndex = 49
        Me.U_TPinf_kN.Text = "kN"
        '
        'L_Tdb_mm
        '
        Me.L_Tdb_mm.AutoSize = True
        Me.L_Tdb_mm.Location = New System.Drawing.Point(10, 277)
        Me.L_Tdb_mm.Name = "L_Tdb_mm"
        Me.L_Tdb_mm.TabIndex = 50
        Me.L_Tdb_mm.Text = "Diámetro de los tendones db"
        '
        'Tdb_mm
        '
        Me.Tdb_mm.Location = New System.Drawing.Point(190, 274)
        Me.Tdb_mm.Name = "Tdb_mm"
        Me.Tdb_mm.Size = New System.Drawing.Size(65, 20)
        Me.Tdb_mm.TabIndex = 51
        '
        'U_Tdb_mm
        '
        Me.U_Tdb_mm.AutoSize = True
        Me.U_Tdb_mm.Location = New System.Drawing.Point(260, 277)
        Me.U_Tdb_mm.Name = "U_Tdb_mm"
        Me.U_Tdb_mm.TabIndex = 52
        Me.U_Tdb_mm.Text = "mm"
        '
        'L_TLx_m
        '
        Me.L_TLx_m.AutoSize = True
        Me.L_TLx_m.Location = New System.Drawing.Point(10, 300)
        Me.L_TLx_m.Name = "L_TLx_m"
        Me.L_TLx_m.TabIndex = 53
        Me.L_TLx_m.Text = "Distancia al extremo Lx"
        '
        'TLx_m
        '
        Me.TLx_m.Location = New System.Drawing.Point(190, 297)
        Me.TLx_m.Name = "TLx_m"
        Me.TLx_m.Size = New System.Drawing.Size(65, 20)
        Me.TLx_m.TabIndex = 54
        '
        'U_TLx_m
        '
        Me.U_TLx_m.AutoSize = True
        Me.U_TLx_m.Location = New System.Drawing.Point(260, 300)
        Me.U_TLx_m.Name = "U_TLx_m"
        Me.U_TLx_m.TabIndex = 55
        Me.U_TLx_m.Text = "m"
        '
        'BMaterial
        '
        Me.BMaterial.Location = New System.Drawing.Point(8, 216)
        Me.BMaterial.Name = "BMaterial"
        Me.BMaterial.Size = New System.Drawing.Size(300, 24)
        Me.BMaterial.TabIndex = 56
        Me.BMaterial.Text = "Material"
        '
        'LMaterial
        '
        Me.LMaterial.AutoSize = True
        Me.LMaterial.Location = New System.Drawing.Point(12, 246)
        Me.LMaterial.Name = "LMaterial"
        Me.LMaterial.TabIndex = 57
        Me.LMaterial.Text = ""
        '
        'GrResultados
        '
        Me.GrResultados.Controls.Add(Me.L_LVc)
        Me.GrResultados.Controls.Add(Me.LVc)
        Me.GrResultados.Controls.Add(Me.U_LVc)
        Me.GrResultados.Controls.Add(Me.L_LVci)
        Me.GrResultados.Controls.Add(Me.LVci)
        Me.GrResultados.Controls.Add(Me.U_LVci)
        Me.GrResultados.Controls.Add(Me.L_LVcw)
        Me.GrResultados.Controls.Add(Me.LVcw)
        Me.GrResultados.Controls.Add(Me.U_LVcw)
        Me.GrResultados.Controls.Add(Me.L_LVs)
        Me.GrResultados.Controls.Add(Me.LVs)
        Me.GrResultados.Controls.Add(Me.U_LVs)
        Me.GrResultados.Controls.Add(Me.L_LVsMax)
        Me.GrResultados.Controls.Add(Me.LVsMax)
        Me.GrResultados.Controls.Add(Me.U_LVsMax)
        Me.GrResultados.Controls.Add(Me.L_LAsv)
        Me.GrResultados.Controls.Add(Me.LAsv)
        Me.GrResultados.Controls.Add(Me.U_LAsv)
        Me.GrResultados.Controls.Add(Me.L_LAsMin)
        Me.GrResultados.Controls.Add(Me.LAsMin)
        Me.GrResultados.Controls.Add(Me.U_LAsMin)
        Me.GrResultados.Controls.Add(Me.L_LAsNec)
        Me.GrResultados.Controls.Add(Me.LAsNec)
        Me.GrResultados.Controls.Add(Me.U_LAsNec)
        Me.GrResultados.Controls.Add(Me.L_LSeparacion)
        Me.GrResultados.Controls.Add(Me.LSeparacion)
        Me.GrResultados.Controls.Add(Me.U_LSeparacion)
        Me.GrResultados.Controls.Add(Me.LInfo)
        Me.GrResultados.Location = New System.Drawing.Point(8, 346)
        Me.GrResultados.Name = "GrResultados"
        Me.GrResultados.Size = New System.Drawing.Size(608, 150)
        Me.GrResultados.TabIndex = 58
        Me.GrResultados.Text = "Resultados (ACI 318-08 cap. 11)"
        '
        'L_LVc
        '
        Me.L_LVc.AutoSize = True
        Me.L_LVc.Location = New System.Drawing.Point(10, 23)
        Me.L_LVc.Name = "L_LVc"
        Me.L_LVc.TabIndex = 59
        Me.L_LVc.Text = "Resistencia del hormigón Vc"
        '
        'LVc
        '
        Me.LVc.Location = New System.Drawing.Point(200, 20)
        Me.LVc.Name = "LVc"
        Me.LVc.Size = New System.Drawing.Size(70, 20)
        Me.LVc.TabIndex = 60
        Me.LVc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LVc
        '
        Me.U_LVc.AutoSize = True
        Me.U_LVc.Location = New System.Drawing.Point(275, 23)
        Me.U_LVc.Name = "U_LVc"
        Me.U_LVc.TabIndex = 61
        Me.U_LVc.Text = "kN"
        '
        'L_LVci
        '
        Me.L_LVci.AutoSize = True
        Me.L_LVci.Location = New System.Drawing.Point(10, 49)
        Me.L_LVci.Name = "L_LVci"
        Me.L_LVci.TabIndex = 62
        Me.L_LVci.Text = "Vci"
        '
        'LVci
        '
        Me.LVci.Location = New System.Drawing.Point(200, 46)
        Me.LVci.Name = "LVci"
        Me.LVci.Size = New System.Drawing.Size(70, 20)
        Me.LVci.TabIndex = 63
        Me.LVci.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LVci
        '
        Me.U_LVci.AutoSize = True
        Me.U_LVci.Location = New System.Drawing.Point(275, 49)
        Me.U_LVci.Name = "U_LVci"
        Me.U_LVci.TabIndex = 64
        Me.U_LVci.Text = "kN"
        '
        'L_LVcw
        '
        Me.L_LVcw.AutoSize = True
        Me.L_LVcw.Location = New System.Drawing.Point(10, 75)
        Me.L_LVcw.Name = "L_LVcw"
        Me.L_LVcw.TabIndex = 65
        Me.L_LVcw.Text = "Vcw"
        '
        'LVcw
        '
        Me.LVcw.Location = New System.Drawing.Point(200, 72)
        Me.LVcw.Name = "LVcw"
        Me.LVcw.Size = New System.Drawing.Size(70, 20)
        Me.LVcw.TabIndex = 66
        Me.LVcw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVcw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LVcw
        '
        Me.U_LVcw.AutoSize = True
        Me.U_LVcw.Location = New System.Drawing.Point(275, 75)
        Me.U_LVcw.Name = "U_LVcw"
        Me.U_LVcw.TabIndex = 67
        Me.U_LVcw.Text = "kN"
        '
        'L_LVs
        '
        Me.L_LVs.AutoSize = True
        Me.L_LVs.Location = New System.Drawing.Point(10, 101)
        Me.L_LVs.Name = "L_LVs"
        Me.L_LVs.TabIndex = 68
        Me.L_LVs.Text = "Resistencia necesaria del acero Vs"
        '
        'LVs
        '
        Me.LVs.Location = New System.Drawing.Point(200, 98)
        Me.LVs.Name = "LVs"
        Me.LVs.Size = New System.Drawing.Size(70, 20)
        Me.LVs.TabIndex = 69
        Me.LVs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LVs
        '
        Me.U_LVs.AutoSize = True
        Me.U_LVs.Location = New System.Drawing.Point(275, 101)
        Me.U_LVs.Name = "U_LVs"
        Me.U_LVs.TabIndex = 70
        Me.U_LVs.Text = "kN"
        '
        'L_LVsMax
        '
        Me.L_LVsMax.AutoSize = True
        Me.L_LVsMax.Location = New System.Drawing.Point(310, 23)
        Me.L_LVsMax.Name = "L_LVsMax"
        Me.L_LVsMax.TabIndex = 71
        Me.L_LVsMax.Text = "Vs máximo"
        '
        'LVsMax
        '
        Me.LVsMax.Location = New System.Drawing.Point(480, 20)
        Me.LVsMax.Name = "LVsMax"
        Me.LVsMax.Size = New System.Drawing.Size(70, 20)
        Me.LVsMax.TabIndex = 72
        Me.LVsMax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVsMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LVsMax
        '
        Me.U_LVsMax.AutoSize = True
        Me.U_LVsMax.Location = New System.Drawing.Point(555, 23)
        Me.U_LVsMax.Name = "U_LVsMax"
        Me.U_LVsMax.TabIndex = 73
        Me.U_LVsMax.Text = "kN"
        '
        'L_LAsv
        '
        Me.L_LAsv.AutoSize = True
        Me.L_LAsv.Location = New System.Drawing.Point(310, 47)
        Me.L_LAsv.Name = "L_LAsv"
        Me.L_LAsv.TabIndex = 74
        Me.L_LAsv.Text = "Armadura por cortante Av/s"
        '
        'LAsv
        '
        Me.LAsv.Location = New System.Drawing.Point(480, 44)
        Me.LAsv.Name = "LAsv"
        Me.LAsv.Size = New System.Drawing.Size(70, 20)
        Me.LAsv.TabIndex = 75
        Me.LAsv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAsv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LAsv
        '
        Me.U_LAsv.AutoSize = True
        Me.U_LAsv.Location = New System.Drawing.Point(555, 47)
        Me.U_LAsv.Name = "U_LAsv"
        Me.U_LAsv.TabIndex = 76
        Me.U_LAsv.Text = "cm²/m"
        '
        'L_LAsMin
        '
        Me.L_LAsMin.AutoSize = True
        Me.L_LAsMin.Location = New System.Drawing.Point(310, 71)
        Me.L_LAsMin.Name = "L_LAsMin"
        Me.L_LAsMin.TabIndex = 77
        Me.L_LAsMin.Text = "Armadura mínima Av,min/s"
        '
        'LAsMin
        '
        Me.LAsMin.Location = New System.Drawing.Point(480, 68)
        Me.LAsMin.Name = "LAsMin"
        Me.LAsMin.Size = New System.Drawing.Size(70, 20)
        Me.LAsMin.TabIndex = 78
        Me.LAsMin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAsMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LAsMin
        '
        Me.U_LAsMin.AutoSize = True
        Me.U_LAsMin.Location = New System.Drawing.Point(555, 71)
        Me.U_LAsMin.Name = "U_LAsMin"
        Me.U_LAsMin.TabIndex = 79
        Me.U_LAsMin.Text = "cm²/m"
        '
        'L_LAsNec
        '
        Me.L_LAsNec.AutoSize = True
        Me.L_LAsNec.Location = New System.Drawing.Point(310, 95)
        Me.L_LAsNec.Name = "L_LAsNec"
        Me.L_LAsNec.TabIndex = 80
        Me.L_LAsNec.Text = "Armadura necesaria"
        '
        'LAsNec
        '
        Me.LAsNec.Location = New System.Drawing.Point(480, 92)
        Me.LAsNec.Name = "LAsNec"
        Me.LAsNec.Size = New System.Drawing.Size(70, 20)
        Me.LAsNec.TabIndex = 81
        Me.LAsNec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAsNec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LAsNec
        '
        Me.U_LAsNec.AutoSize = True
        Me.U_LAsNec.Location = New System.Drawing.Point(555, 95)
        Me.U_LAsNec.Name = "U_LAsNec"
        Me.U_LAsNec.TabIndex = 82
        Me.U_LAsNec.Text = "cm²/m"
        '
        'L_LSeparacion
        '
        Me.L_LSeparacion.AutoSize = True
        Me.L_LSeparacion.Location = New System.Drawing.Point(310, 119)
        Me.L_LSeparacion.Name = "L_LSeparacion"
        Me.L_LSeparacion.TabIndex = 83
        Me.L_LSeparacion.Text = "Separación de cercos"
        '
        'LSeparacion
        '
        Me.LSeparacion.Location = New System.Drawing.Point(480, 116)
        Me.LSeparacion.Name = "LSeparacion"
        Me.LSeparacion.Size = New System.Drawing.Size(70, 20)
        Me.LSeparacion.TabIndex = 84
        Me.LSeparacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSeparacion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LSeparacion
        '
        Me.U_LSeparacion.AutoSize = True
        Me.U_LSeparacion.Location = New System.Drawing.Point(555, 119)
        Me.U_LSeparacion.Name = "U_LSeparacion"
        Me.U_LSeparacion.TabIndex = 85
        Me.U_LSeparacion.Text = "cm"
        '
        'LInfo
        '
        Me.LInfo.AutoSize = True
        Me.LInfo.Location = New System.Drawing.Point(10, 128)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.TabIndex = 86
        Me.LInfo.Text = ""
        Me.LInfo.ForeColor = System.Drawing.Color.Red
        '
        'BCalcular
        '
        Me.BCalcular.Location = New System.Drawing.Point(354, 504)
        Me.BCalcular.Name = "BCalcular"
        Me.BCalcular.Size = New System.Drawing.Size(125, 28)
        Me.BCalcular.TabIndex = 87
        Me.BCalcular.Text = "&Calcular"
        '
        'BCerrar
        '
        Me.BCerrar.Location = New System.Drawing.Point(491, 504)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(125, 28)
        Me.BCerrar.TabIndex = 88
        Me.BCerrar.Text = "C&errar"
        '
        'FCortanteAci
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 542)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.GrPretensado)
        Me.Controls.Add(Me.BMaterial)
        Me.Controls.Add(Me.LMaterial)
        Me.Controls.Add(Me.GrResultados)
        Me.Controls.Add(Me.BCalcular)
        Me.Controls.Add(Me.BCerrar)
        Me.Name = "FCortanteAci"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cortante ACI 318-08"
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GrPretensado.ResumeLayout(False)
        Me.GrPretensado.PerformLayout()
        Me.GrResultados.ResumeLayout(False)
        Me.GrResultados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents L_TVu_kN As System.Windows.Forms.Label
    Friend WithEvents TVu_kN As System.Windows.Forms.TextBox
    Friend WithEvents U_TVu_kN As System.Windows.Forms.Label
    Friend WithEvents L_Tbw_m As System.Windows.Forms.Label
    Friend WithEvents Tbw_m As System.Windows.Forms.TextBox
    Friend WithEvents U_Tbw_m As System.Windows.Forms.Label
    Friend WithEvents L_Th_m As System.Windows.Forms.Label
    Friend WithEvents Th_m As System.Windows.Forms.TextBox
    Friend WithEvents U_Th_m As System.Windows.Forms.Label
    Friend WithEvents L_Td_m As System.Windows.Forms.Label
    Friend WithEvents Td_m As System.Windows.Forms.TextBox
    Friend WithEvents U_Td_m As System.Windows.Forms.Label
    Friend WithEvents L_CoDiametroCercos As System.Windows.Forms.Label
    Friend WithEvents CoDiametroCercos As System.Windows.Forms.ComboBox
    Friend WithEvents U_CoDiametroCercos As System.Windows.Forms.Label
    Friend WithEvents L_TNRamas As System.Windows.Forms.Label
    Friend WithEvents TNRamas As System.Windows.Forms.TextBox
    Friend WithEvents GrPretensado As System.Windows.Forms.GroupBox
    Friend WithEvents ChPretensado As System.Windows.Forms.CheckBox
    Friend WithEvents L_TAps As System.Windows.Forms.Label
    Friend WithEvents TAps As System.Windows.Forms.TextBox
    Friend WithEvents U_TAps As System.Windows.Forms.Label
    Friend WithEvents L_Tdp_m As System.Windows.Forms.Label
    Friend WithEvents Tdp_m As System.Windows.Forms.TextBox
    Friend WithEvents U_Tdp_m As System.Windows.Forms.Label
    Friend WithEvents L_TVd_kN As System.Windows.Forms.Label
    Friend WithEvents TVd_kN As System.Windows.Forms.TextBox
    Friend WithEvents U_TVd_kN As System.Windows.Forms.Label
    Friend WithEvents L_TVp_kN As System.Windows.Forms.Label
    Friend WithEvents TVp_kN As System.Windows.Forms.TextBox
    Friend WithEvents U_TVp_kN As System.Windows.Forms.Label
    Friend WithEvents L_TMu_mkN As System.Windows.Forms.Label
    Friend WithEvents TMu_mkN As System.Windows.Forms.TextBox
    Friend WithEvents U_TMu_mkN As System.Windows.Forms.Label
    Friend WithEvents L_TMd_mkN As System.Windows.Forms.Label
    Friend WithEvents TMd_mkN As System.Windows.Forms.TextBox
    Friend WithEvents U_TMd_mkN As System.Windows.Forms.Label
    Friend WithEvents L_TAchf_m2 As System.Windows.Forms.Label
    Friend WithEvents TAchf_m2 As System.Windows.Forms.TextBox
    Friend WithEvents U_TAchf_m2 As System.Windows.Forms.Label
    Friend WithEvents L_TYchf_m As System.Windows.Forms.Label
    Friend WithEvents TYchf_m As System.Windows.Forms.TextBox
    Friend WithEvents U_TYchf_m As System.Windows.Forms.Label
    Friend WithEvents L_TIchf_m4 As System.Windows.Forms.Label
    Friend WithEvents TIchf_m4 As System.Windows.Forms.TextBox
    Friend WithEvents U_TIchf_m4 As System.Windows.Forms.Label
    Friend WithEvents L_TPinf_kN As System.Windows.Forms.Label
    Friend WithEvents TPinf_kN As System.Windows.Forms.TextBox
    Friend WithEvents U_TPinf_kN As System.Windows.Forms.Label
    Friend WithEvents L_Tdb_mm As System.Windows.Forms.Label
    Friend WithEvents Tdb_mm As System.Windows.Forms.TextBox
    Friend WithEvents U_Tdb_mm As System.Windows.Forms.Label
    Friend WithEvents L_TLx_m As System.Windows.Forms.Label
    Friend WithEvents TLx_m As System.Windows.Forms.TextBox
    Friend WithEvents U_TLx_m As System.Windows.Forms.Label
    Friend WithEvents BMaterial As System.Windows.Forms.Button
    Friend WithEvents LMaterial As System.Windows.Forms.Label
    Friend WithEvents GrResultados As System.Windows.Forms.GroupBox
    Friend WithEvents L_LVc As System.Windows.Forms.Label
    Friend WithEvents LVc As System.Windows.Forms.Label
    Friend WithEvents U_LVc As System.Windows.Forms.Label
    Friend WithEvents L_LVci As System.Windows.Forms.Label
    Friend WithEvents LVci As System.Windows.Forms.Label
    Friend WithEvents U_LVci As System.Windows.Forms.Label
    Friend WithEvents L_LVcw As System.Windows.Forms.Label
    Friend WithEvents LVcw As System.Windows.Forms.Label
    Friend WithEvents U_LVcw As System.Windows.Forms.Label
    Friend WithEvents L_LVs As System.Windows.Forms.Label
    Friend WithEvents LVs As System.Windows.Forms.Label
    Friend WithEvents U_LVs As System.Windows.Forms.Label
    Friend WithEvents L_LVsMax As System.Windows.Forms.Label
    Friend WithEvents LVsMax As System.Windows.Forms.Label
    Friend WithEvents U_LVsMax As System.Windows.Forms.Label
    Friend WithEvents L_LAsv As System.Windows.Forms.Label
    Friend WithEvents LAsv As System.Windows.Forms.Label
    Friend WithEvents U_LAsv As System.Windows.Forms.Label
    Friend WithEvents L_LAsMin As System.Windows.Forms.Label
    Friend WithEvents LAsMin As System.Windows.Forms.Label
    Friend WithEvents U_LAsMin As System.Windows.Forms.Label
    Friend WithEvents L_LAsNec As System.Windows.Forms.Label
    Friend WithEvents LAsNec As System.Windows.Forms.Label
    Friend WithEvents U_LAsNec As System.Windows.Forms.Label
    Friend WithEvents L_LSeparacion As System.Windows.Forms.Label
    Friend WithEvents LSeparacion As System.Windows.Forms.Label
    Friend WithEvents U_LSeparacion As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents BCalcular As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
