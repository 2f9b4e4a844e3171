<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FFisuracion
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
        Me.TTitulo = New System.Windows.Forms.TextBox()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.L_t_ancho = New System.Windows.Forms.Label()
        Me.t_ancho = New System.Windows.Forms.TextBox()
        Me.U_t_ancho = New System.Windows.Forms.Label()
        Me.L_t_canto = New System.Windows.Forms.Label()
        Me.t_canto = New System.Windows.Forms.TextBox()
        Me.U_t_canto = New System.Windows.Forms.Label()
        Me.L_T_Mk = New System.Windows.Forms.Label()
        Me.T_Mk = New System.Windows.Forms.TextBox()
        Me.U_T_Mk = New System.Windows.Forms.Label()
        Me.L_T_Nk = New System.Windows.Forms.Label()
        Me.T_Nk = New System.Windows.Forms.TextBox()
        Me.U_T_Nk = New System.Windows.Forms.Label()
        Me.L_t_As = New System.Windows.Forms.Label()
        Me.t_As = New System.Windows.Forms.TextBox()
        Me.U_t_As = New System.Windows.Forms.Label()
        Me.L_CoDiametroT = New System.Windows.Forms.Label()
        Me.CoDiametroT = New System.Windows.Forms.ComboBox()
        Me.U_CoDiametroT = New System.Windows.Forms.Label()
        Me.L_t_s = New System.Windows.Forms.Label()
        Me.t_s = New System.Windows.Forms.TextBox()
        Me.U_t_s = New System.Windows.Forms.Label()
        Me.L_t_rec = New System.Windows.Forms.Label()
        Me.t_rec = New System.Windows.Forms.TextBox()
        Me.U_t_rec = New System.Windows.Forms.Label()
        Me.o_esf_0 = New System.Windows.Forms.RadioButton()
        Me.o_esf_1 = New System.Windows.Forms.RadioButton()
        Me.ChIndirectas = New System.Windows.Forms.CheckBox()
        Me.ChLargaDuracion = New System.Windows.Forms.CheckBox()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.L_fcd = New System.Windows.Forms.Label()
        Me.LFcd = New System.Windows.Forms.Label()
        Me.L_fyd = New System.Windows.Forms.Label()
        Me.LFyd = New System.Windows.Forms.Label()
        Me.GrResultados = New System.Windows.Forms.GroupBox()
        Me.L_LAcEficaz = New System.Windows.Forms.Label()
        Me.LAcEficaz = New System.Windows.Forms.Label()
        Me.U_LAcEficaz = New System.Windows.Forms.Label()
        Me.L_LSm = New System.Windows.Forms.Label()
        Me.LSm = New System.Windows.Forms.Label()
        Me.U_LSm = New System.Windows.Forms.Label()
        Me.L_LMfis = New System.Windows.Forms.Label()
        Me.LMfis = New System.Windows.Forms.Label()
        Me.L_LSigmaS = New System.Windows.Forms.Label()
        Me.LSigmaS = New System.Windows.Forms.Label()
        Me.U_LSigmaS = New System.Windows.Forms.Label()
        Me.L_LSigmaSr = New System.Windows.Forms.Label()
        Me.LSigmaSr = New System.Windows.Forms.Label()
        Me.U_LSigmaSr = New System.Windows.Forms.Label()
        Me.L_LEsm = New System.Windows.Forms.Label()
        Me.LEsm = New System.Windows.Forms.Label()
        Me.U_LEsm = New System.Windows.Forms.Label()
        Me.L_LWk = New System.Windows.Forms.Label()
        Me.LWk = New System.Windows.Forms.Label()
        Me.U_LWk = New System.Windows.Forms.Label()
        Me.L_LWmax = New System.Windows.Forms.Label()
        Me.LWmax = New System.Windows.Forms.Label()
        Me.U_LWmax = New System.Windows.Forms.Label()
        Me.LResultado = New System.Windows.Forms.Label()
        Me.BCalcular = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.GrDatos.SuspendLayout()
        Me.GrResultados.SuspendLayout()
        Me.SuspendLayout()
        '
        'TTitulo
        '
        Me.TTitulo.Location = New System.Drawing.Point(12, 12)
        Me.TTitulo.Name = "TTitulo"
        Me.TTitulo.Size = New System.Drawing.Size(594, 20)
        Me.TTitulo.TabIndex = 0
        Me.TTitulo.Text = "Comprobación de fisuración"
        '
        'GrDatos
        '
        Me.GrDatos.Controls.Add(Me.L_t_ancho)
        Me.GrDatos.Controls.Add(Me.t_ancho)
        Me.GrDatos.Controls.Add(Me.U_t_ancho)
        Me.GrDatos.Controls.Add(Me.L_t_canto)
        Me.GrDatos.Controls.Add(Me.t_canto)
        Me.GrDatos.Controls.Add(Me.U_t_canto)
        Me.GrDatos.Controls.Add(Me.L_T_Mk)
        Me.GrDatos.Controls.Add(Me.T_Mk)
        Me.GrDatos.Controls.Add(Me.U_T_Mk)
        Me.GrDatos.Controls.Add(Me.L_T_Nk)
        Me.GrDatos.Controls.Add(Me.T_Nk)
        Me.GrDatos.Controls.Add(Me.U_T_Nk)
        Me.GrDatos.Controls.Add(Me.L_t_As)
        Me.GrDatos.Controls.Add(Me.t_As)
        Me.GrDatos.Controls.Add(Me.U_t_As)
        Me.GrDatos.Controls.Add(Me.L_CoDiametroT)
        Me.GrDatos.Controls.Add(Me.CoDiametroT)
        Me.GrDatos.Controls.Add(Me.U_CoDiametroT)
        Me.GrDatos.Controls.Add(Me.L_t_s)
        Me.GrDatos.Controls.Add(Me.t_s)
        Me.GrDatos.Controls.Add(Me.U_t_s)
        Me.GrDatos.Controls.Add(Me.L_t_rec)
        Me.GrDatos.Controls.Add(Me.t_rec)
        Me.GrDatos.Controls.Add(Me.U_t_rec)
        Me.GrDatos.Controls.Add(Me.o_esf_0)
        Me.GrDatos.Controls.Add(Me.o_esf_1)
        Me.GrDatos.Controls.Add(Me.ChIndirectas)
        Me.GrDatos.Controls.Add(Me.ChLargaDuracion)
        Me.GrDatos.Controls.Add(Me.BHormigon)
        Me.GrDatos.Controls.Add(Me.BAcero)
        Me.GrDatos.Controls.Add(Me.L_fcd)
        Me.GrDatos.Controls.Add(Me.LFcd)
        Me.GrDatos.Controls.Add(Me.L_fyd)
        Me.GrDatos.Controls.Add(Me.LFyd)
        Me.GrDatos.Location = New System.Drawing.Point(8, 40)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(330, 390)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.Text = "Datos"
        '
        'L_t_ancho
        '
        Me.L_t_ancho.AutoSize = True
        Me.L_t_ancho.Location = New System.Drawing.Point(10, 23)
        Me.L_t_ancho.Name = "L_t_ancho"
        Me.L_t_ancho.TabIndex = 2
        Me.L_t_ancho.Text = "Ancho b"
        '
        't_ancho
        '
        Me.t_ancho.Location = New System.Drawing.Point(180, 20)
        Me.t_ancho.Name = "t_ancho"
        Me.t_ancho.Size = New System.Drawing.Size(80, 20)
        Me.t_ancho.TabIndex = 3
        '
        'U_t_ancho
        '
        Me.U_t_ancho.AutoSize = True
        Me.U_t_ancho.Location = New System.Drawing.Point(265, 23)
        Me.U_t_ancho.Name = "U_t_ancho"
        Me.U_t_ancho.TabIndex = 4
        Me.U_t_ancho.Text = "m"
        '
        'L_t_canto
        '
        Me.L_t_canto.AutoSize = True
        Me.L_t_canto.Location = New System.Drawing.Point(10, 49)
        Me.L_t_canto.Name = "L_t_canto"
        Me.L_t_canto.TabIndex = 5
        Me.L_t_canto.Text = "Canto h"
        '
        't_canto
        '
        Me.t_canto.Location = New System.Drawing.Point(180, 46)
        Me.t_canto.Name = "t_canto"
        Me.t_canto.Size = New System.Drawing.Size(80, 20)
        Me.t_canto.TabIndex = 6
        '
        'U_t_canto
        '
        Me.U_t_canto.AutoSize = True
        Me.U_t_canto.Location = New System.Drawing.Point(265, 49)
        Me.U_t_canto.Name = "U_t_canto"
        Me.U_t_canto.TabIndex = 7
        Me.U_t_canto.Text = "m"
        '
        'L_T_Mk
        '
        Me.L_T_Mk.AutoSize = True
        Me.L_T_Mk.Location = New System.Drawing.Point(10, 75)
        Me.L_T_Mk.Name = "L_T_Mk"
        Me.L_T_Mk.TabIndex = 8
        Me.L_T_Mk.Text = "Momento de servicio Mk"
        '
        'T_Mk
        '
        Me.T_Mk.Location = New System.Drawing.Point(180, 72)
        Me.T_Mk.Name = "T_Mk"
        Me.T_Mk.Size = New System.Drawing.Size(80, 20)
        Me.T_Mk.TabIndex = 9
        '
        'U_T_Mk
        '
        Me.U_T_Mk.AutoSize = True
        Me.U_T_Mk.Location = New System.Drawing.Point(265, 75)
        Me.U_T_Mk.Name = "U_T_Mk"
        Me.U_T_Mk.TabIndex = 10
        Me.U_T_Mk.Text = "m·kN"
        '
        'L_T_Nk
        '
        Me.L_T_Nk.AutoSize = True
        Me.L_T_Nk.Location = New System.Drawing.Point(10, 101)
        Me.L_T_Nk.Name = "L_T_Nk"
        Me.L_T_Nk.TabIndex = 11
        Me.L_T_Nk.Text = "Axil de servicio Nk (tracción)"
        '
        'T_Nk
        '
        Me.T_Nk.Location = New System.Drawing.Point(180, 98)
        Me.T_Nk.Name = "T_Nk"
        Me.T_Nk.Size = New System.Drawing.Size(80, 20)
        Me.T_Nk.TabIndex = 12
        '
        'U_T_Nk
        '
        Me.U_T_Nk.AutoSize = True
        Me.U_T_Nk.Location = New System.Drawing.Point(265, 101)
        Me.U_T_Nk.Name = "U_T_Nk"
        Me.U_T_Nk.TabIndex = 13
        Me.U_T_Nk.Text = "kN"
        '
        'L_t_As
        '
        Me.L_t_As.AutoSize = True
        Me.L_t_As.Location = New System.Drawing.Point(10, 127)
        Me.L_t_As.Name = "L_t_As"
        Me.L_t_As.TabIndex = 14
        Me.L_t_As.Text = "Armadura traccionada As"
        '
        't_As
        '
        Me.t_As.Location = New System.Drawing.Point(180, 124)
        Me.t_As.Name = "t_As"
        Me.t_As.Size = New System.Drawing.Size(80, 20)
        Me.t_As.TabIndex = 15
        '
        'U_t_As
        '
        Me.U_t_As.AutoSize = True
        Me.U_t_As.Location = New System.Drawing.Point(265, 127)
        Me.U_t_As.Name = "U_t_As"
        Me.U_t_As.TabIndex = 16
        Me.U_t_As.Text = "cm²"
        '
        'L_CoDiametroT
        '
        Me.L_CoDiametroT.AutoSize = True
        Me.L_CoDiametroT.Location = New System.Drawing.Point(10, 153)
        Me.L_CoDiametroT.Name = "L_CoDiametroT"
        Me.L_CoDiametroT.TabIndex = 17
        Me.L_CoDiametroT.Text = "Diámetro de las barras Ø"
        '
        'CoDiametroT
        '
        Me.CoDiametroT.Location = New System.Drawing.Point(180, 150)
        Me.CoDiametroT.Name = "CoDiametroT"
        Me.CoDiametroT.Size = New System.Drawing.Size(80, 20)
        Me.CoDiametroT.TabIndex = 18
        '
        'U_CoDiametroT
        '
        Me.U_CoDiametroT.AutoSize = True
        Me.U_CoDiametroT.Location = New System.Drawing.Point(265, 153)
        Me.U_CoDiametroT.Name = "U_CoDiametroT"
        Me.U_CoDiametroT.TabIndex = 19
        Me.U_CoDiametroT.Text = "mm"
        '
        'L_t_s
        '
        Me.L_t_s.AutoSize = True
        Me.L_t_s.Location = New System.Drawing.Point(10, 179)
        Me.L_t_s.Name = "L_t_s"
        Me.L_t_s.TabIndex = 20
        Me.L_t_s.Text = "Separación entre barras s"
        '
        't_s
        '
        Me.t_s.Location = New System.Drawing.Point(180, 176)
        Me.t_s.Name = "t_s"
        Me.t_s.Size = New System.Drawing.Size(80, 20)
        Me.t_s.TabIndex = 21
        '
        'U_t_s
        '
        Me.U_t_s.AutoSize = True
        Me.U_t_s.Location = New System.Drawing.Point(265, 179)
        Me.U_t_s.Name = "U_t_s"
        Me.U_t_s.TabIndex = 22
        Me.U_t_s.Text = "cm"
        '
        'L_t_rec
        '
        Me.L_t_rec.AutoSize = True
        Me.L_t_rec.Location = New System.Drawing.Point(10, 205)
        Me.L_t_rec.Name = "L_t_rec"
        Me.L_t_rec.TabIndex = 23
        Me.L_t_rec.Text = "Recubrimiento c"
        '
        't_rec
        '
        Me.t_rec.Location = New System.Drawing.Point(180, 202)
        Me.t_rec.Name = "t_rec"
        Me.t_rec.Size = New System.Drawing.Size(80, 20)
        Me.t_rec.TabIndex = 24
        Me.t_rec.Text = "30"
        '
        'U_t_rec
        '
        Me.U_t_rec.AutoSize = True
        Me.U_t_rec.Location = New System.Drawing.Point(265, 205)
        Me.U_t_rec.Name = "U_t_rec"
        Me.U_t_rec.TabIndex = 25
        Me.U_t_rec.Text = "mm"
        '
        'o_esf_0
        '
        Me.o_esf_0.AutoSize = True
        Me.o_esf_0.Location = New System.Drawing.Point(12, 232)
        Me.o_esf_0.Name = "o_esf_0"
        Me.o_esf_0.TabIndex = 26
        Me.o_esf_0.Text = "Flexión"
        Me.o_esf_0.Checked = True
        '
        'o_esf_1
        '
        Me.o_esf_1.AutoSize = True
        Me.o_esf_1.Location = New System.Drawing.Point(120, 232)
        Me.o_esf_1.Name = "o_esf_1"
        Me.o_esf_1.TabIndex = 27
        Me.o_esf_1.Text = "Tracción pura"
        '
        'ChIndirectas
        '
        Me.ChIndirectas.AutoSize = True
        Me.ChIndirectas.Location = New System.Drawing.Point(12, 256)
        Me.ChIndirectas.Name = "ChIndirectas"
        Me.ChIndirectas.TabIndex = 28
        Me.ChIndirectas.Text = "Acciones indirectas (β = 1,7)"
        '
        'ChLargaDuracion
        '
        Me.ChLargaDuracion.AutoSize = True
        Me.ChLargaDuracion.Location = New System.Drawing.Point(12, 280)
        Me.ChLargaDuracion.Name = "ChLargaDuracion"
        Me.ChLargaDuracion.TabIndex = 29
        Me.ChLargaDuracion.Text = "Cargas de larga duración o repetidas (k2 = 0,5)"
        '
        'BHormigon
        '
        Me.BHormigon.Location = New System.Drawing.Point(12, 310)
        Me.BHormigon.Name = "BHormigon"
        Me.BHormigon.Size = New System.Drawing.Size(150, 24)
        Me.BHormigon.TabIndex = 30
        Me.BHormigon.Text = "Hormigón"
        '
        'BAcero
        '
        Me.BAcero.Location = New System.Drawing.Point(170, 310)
        Me.BAcero.Name = "BAcero"
        Me.BAcero.Size = New System.Drawing.Size(150, 24)
        Me.BAcero.TabIndex = 31
        Me.BAcero.Text = "Acero"
        '
        'L_fcd
        '
        Me.L_fcd.AutoSize = True
        Me.L_fcd.Location = New System.Drawing.Point(12, 341)
        Me.L_fcd.Name = "L_fcd"
        Me.L_fcd.TabIndex = 32
        Me.L_fcd.Text = "fcd (N/mm²)"
        '
        'LFcd
        '
        Me.LFcd.AutoSize = True
        Me.LFcd.Location = New System.Drawing.Point(90, 341)
        Me.LFcd.Name = "LFcd"
        Me.LFcd.TabIndex = 33
        Me.LFcd.Text = ""
        '
        'L_fyd
        '
        Me.L_fyd.AutoSize = True
        Me.L_fyd.Location = New System.Drawing.Point(170, 341)
        Me.L_fyd.Name = "L_fyd"
        Me.L_fyd.TabIndex = 34
        Me.L_fyd.Text = "fyd (N/mm²)"
        '
        'LFyd
        '
        Me.LFyd.AutoSize = True
        Me.LFyd.Location = New System.Drawing.Point(250, 341)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.TabIndex = 35
        Me.LFyd.Text = ""
        '
        'GrResultados
        '
        Me.GrResultados.Controls.Add(Me.L_LAcEficaz)
        Me.GrResultados.Controls.Add(Me.LAcEficaz)
        Me.GrResultados.Controls.Add(Me.U_LAcEficaz)
        Me.GrResultados.Controls.Add(Me.L_LSm)
        Me.GrResultados.Controls.Add(Me.LSm)
        Me.GrResultados.Controls.Add(Me.U_LSm)
        Me.GrResultados.Controls.Add(Me.L_LMfis)
        Me.GrResultados.Controls.Add(Me.LMfis)
        Me.GrResultados.Controls.Add(Me.L_LSigmaS)
        Me.GrResultados.Controls.Add(Me.LSigmaS)
        Me.GrResultados.Controls.Add(Me.U_LSigmaS)
        Me.GrResultados.Controls.Add(Me.L_LSigmaSr)
        Me.GrResultados.Controls.Add(Me.LSigmaSr)
        Me.GrResultados.Controls.Add(Me.U_LSigmaSr)
        Me.GrResultados.Controls.Add(Me.L_LEsm)
        Me.GrResultados.Controls.Add(Me.LEsm)
        Me.GrResultados.Controls.Add(Me.U_LEsm)
        Me.GrResultados.Controls.Add(Me.L_LWk)
        Me.GrResultados.Controls.Add(Me.LWk)
        Me.GrResultados.Controls.Add(Me.U_LWk)
        Me.GrResultados.Controls.Add(Me.L_LWmax)
        Me.GrResultados.Controls.Add(Me.LWmax)
        Me.GrResultados.Controls.Add(Me.U_LWmax)
        Me.GrResultados.Controls.Add(Me.LResultado)
        Me.GrResultados.Location = New System.Drawing.Point(346, 40)
        Me.GrResultados.Name = "GrResultados"
        Me.GrResultados.Size = New System.Drawing.Size(262, 390)
        Me.GrResultados.TabIndex = 36
        Me.GrResultados.Text = "Resultados"
        '
        'L_LAcEficaz
        '
        Me.L_LAcEficaz.AutoSize = True
        Me.L_LAcEficaz.Location = New System.Drawing.Point(10, 23)
        Me.L_LAcEficaz.Name = "L_LAcEficaz"
        Me.L_LAcEficaz.TabIndex = 37
        Me.L_LAcEficaz.Text = "Área eficaz Ac,eficaz"
        '
        'LAcEficaz
        '
        Me.LAcEficaz.Location = New System.Drawing.Point(150, 20)
        Me.LAcEficaz.Name = "LAcEficaz"
        Me.LAcEficaz.Size = New System.Drawing.Size(65, 20)
        Me.LAcEficaz.TabIndex = 38
        Me.LAcEficaz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAcEficaz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LAcEficaz
        '
        Me.U_LAcEficaz.AutoSize = True
        Me.U_LAcEficaz.Location = New System.Drawing.Point(220, 23)
        Me.U_LAcEficaz.Name = "U_LAcEficaz"
        Me.U_LAcEficaz.TabIndex = 39
        Me.U_LAcEficaz.Text = "cm²"
        '
        'L_LSm
        '
        Me.L_LSm.AutoSize = True
        Me.L_LSm.Location = New System.Drawing.Point(10, 49)
        Me.L_LSm.Name = "L_LSm"
        Me.L_LSm.TabIndex = 40
        Me.L_LSm.Text = "Separación media fisuras sm"
        '
        'LSm
        '
        Me.LSm.Location = New System.Drawing.Point(150, 46)
        Me.LSm.Name = "LSm"
        Me.LSm.Size = New System.Drawing.Size(65, 20)
        Me.LSm.TabIndex = 41
        Me.LSm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LSm
        '
        Me.U_LSm.AutoSize = True
        Me.U_LSm.Location = New System.Drawing.Point(220, 49)
        Me.U_LSm.Name = "U_LSm"
        Me.U_LSm.TabIndex = 42
        Me.U_LSm.Text = "cm"
        '
        'L_LMfis
        '
        Me.L_LMfis.AutoSize = True
        Me.L_LMfis.Location = New System.Drawing.Point(10, 75)
        Me.L_LMfis.Name = "L_LMfis"
        Me.L_LMfis.TabIndex = 43
        Me.L_LMfis.Text = "Esfuerzo de fisuración Mfis / Nfis"
        '
        'LMfis
        '
        Me.LMfis.Location = New System.Drawing.Point(150, 72)
        Me.LMfis.Name = "LMfis"
        Me.LMfis.Size = New System.Drawing.Size(65, 20)
        Me.LMfis.TabIndex = 44
        Me.LMfis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LMfis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_LSigmaS
        '
        Me.L_LSigmaS.AutoSize = True
        Me.L_LSigmaS.Location = New System.Drawing.Point(10, 101)
        Me.L_LSigmaS.Name = "L_LSigmaS"
        Me.L_LSigmaS.TabIndex = 45
        Me.L_LSigmaS.Text = "Tensión de servicio σs"
        '
        'LSigmaS
        '
        Me.LSigmaS.Location = New System.Drawing.Point(150, 98)
        Me.LSigmaS.Name = "LSigmaS"
        Me.LSigmaS.Size = New System.Drawing.Size(65, 20)
        Me.LSigmaS.TabIndex = 46
        Me.LSigmaS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSigmaS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LSigmaS
        '
        Me.U_LSigmaS.AutoSize = True
        Me.U_LSigmaS.Location = New System.Drawing.Point(220, 101)
        Me.U_LSigmaS.Name = "U_LSigmaS"
        Me.U_LSigmaS.TabIndex = 47
        Me.U_LSigmaS.Text = "N/mm²"
        '
        'L_LSigmaSr
        '
        Me.L_LSigmaSr.AutoSize = True
        Me.L_LSigmaSr.Location = New System.Drawing.Point(10, 127)
        Me.L_LSigmaSr.Name = "L_LSigmaSr"
        Me.L_LSigmaSr.TabIndex = 48
        Me.L_LSigmaSr.Text = "Tensión al fisurarse σsr"
        '
        'LSigmaSr
        '
        Me.LSigmaSr.Location = New System.Drawing.Point(150, 124)
        Me.LSigmaSr.Name = "LSigmaSr"
        Me.LSigmaSr.Size = New System.Drawing.Size(65, 20)
        Me.LSigmaSr.TabIndex = 49
        Me.LSigmaSr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSigmaSr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LSigmaSr
        '
        Me.U_LSigmaSr.AutoSize = True
        Me.U_LSigmaSr.Location = New System.Drawing.Point(220, 127)
        Me.U_LSigmaSr.Name = "U_LSigmaSr"
        Me.U_LSigmaSr.TabIndex = 50
        Me.U_LSigmaSr.Text = "N/mm²"
        '
        'L_LEsm
        '
        Me.L_LEsm.AutoSize = True
        Me.L_LEsm.Location = New System.Drawing.Point(10, 153)
        Me.L_LEsm.Name = "L_LEsm"
        Me.L_LEsm.TabIndex = 51
        Me.L_LEsm.Text = "Alargamiento medio εsm"
        '
        'LEsm
        '
        Me.LEsm.Location = New System.Drawing.Point(150, 150)
        Me.LEsm.Name = "LEsm"
        Me.LEsm.Size = New System.Drawing.Size(65, 20)
        Me.LEsm.TabIndex = 52
        Me.LEsm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEsm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LEsm
        '
        Me.U_LEsm.AutoSize = True
        Me.U_LEsm.Location = New System.Drawing.Point(220, 153)
        Me.U_LEsm.Name = "U_LEsm"
        Me.U_LEsm.TabIndex = 53
        Me.U_LEsm.Text = "‰"
        '
        'L_LWk
        '
        Me.L_LWk.AutoSize = True
        Me.L_LWk.Location = New System.Drawing.Point(10, 179)
        Me.L_LWk.Name = "L_LWk"
        Me.L_LWk.TabIndex = 54
        Me.L_LWk.Text = "Abertura característica wk"
        '
        'LWk
        '
        Me.LWk.Location = New System.Drawing.Point(150, 176)
        Me.LWk.Name = "LWk"
        Me.LWk.Size = New System.Drawing.Size(65, 20)
        Me.LWk.TabIndex = 55
        Me.LWk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LWk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LWk
        '
        Me.U_LWk.AutoSize = True
        Me.U_LWk.Location = New System.Drawing.Point(220, 179)
        Me.U_LWk.Name = "U_LWk"
        Me.U_LWk.TabIndex = 56
        Me.U_LWk.Text = "mm"
        '
        'L_LWmax
        '
        Me.L_LWmax.AutoSize = True
        Me.L_LWmax.Location = New System.Drawing.Point(10, 205)
        Me.L_LWmax.Name = "L_LWmax"
        Me.L_LWmax.TabIndex = 57
        Me.L_LWmax.Text = "Abertura máxima wmax"
        '
        'LWmax
        '
        Me.LWmax.Location = New System.Drawing.Point(150, 202)
        Me.LWmax.Name = "LWmax"
        Me.LWmax.Size = New System.Drawing.Size(65, 20)
        Me.LWmax.TabIndex = 58
        Me.LWmax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LWmax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'U_LWmax
        '
        Me.U_LWmax.AutoSize = True
        Me.U_LWmax.Location = New System.Drawing.Point(220, 205)
        Me.U_LWmax.Name = "U_LWmax"
        Me.U_LWmax.TabIndex = 59
        Me.U_LWmax.Text = "mm"
        '
        'LResultado
        '
        Me.LResultado.Location = New System.Drawing.Point(10, 238)
        Me.LResultado.Name = "LResultado"
        Me.LResultado.Size = New System.Drawing.Size(240, 40)
        Me.LResultado.TabIndex = 60
        Me.LResultado.Text = ""
        Me.LResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        '
        'BCalcular
        '
        Me.BCalcular.Location = New System.Drawing.Point(346, 440)
        Me.BCalcular.Name = "BCalcular"
        Me.BCalcular.Size = New System.Drawing.Size(125, 28)
        Me.BCalcular.TabIndex = 61
        Me.BCalcular.Text = "&Calcular"
        '
        'BCerrar
        '
        Me.BCerrar.Location = New System.Drawing.Point(483, 440)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(125, 28)
        Me.BCerrar.TabIndex = 62
        Me.BCerrar.Text = "C&errar"
        '
        'FFisuracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 480)
        Me.Controls.Add(Me.TTitulo)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.GrResultados)
        Me.Controls.Add(Me.BCalcular)
        Me.Controls.Add(Me.BCerrar)
        Me.Name = "FFisuracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fisuración (EHE-08 art. 49)"
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GrResultados.ResumeLayout(False)
        Me.GrResultados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TTitulo As System.Windows.Forms.TextBox
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents L_t_ancho As System.Windows.Forms.Label
    Friend WithEvents t_ancho As System.Windows.Forms.TextBox
    Friend WithEvents U_t_ancho As System.Windows.Forms.Label
    Friend WithEvents L_t_canto As System.Windows.Forms.Label
    Friend WithEvents t_canto As System.Windows.Forms.TextBox
    Friend WithEvents U_t_canto As System.Windows.Forms.Label
    Friend WithEvents L_T_Mk As System.Windows.Forms.Label
    Friend WithEvents T_Mk As System.Windows.Forms.TextBox
    Friend WithEvents U_T_Mk As System.Windows.Forms.Label
    Friend WithEvents L_T_Nk As System.Windows.Forms.Label
    Friend WithEvents T_Nk As System.Windows.Forms.TextBox
    Friend WithEvents U_T_Nk As System.Windows.Forms.Label
    Friend WithEvents L_t_As As System.Windows.Forms.Label
    Friend WithEvents t_As As System.Windows.Forms.TextBox
    Friend WithEvents U_t_As As System.Windows.Forms.Label
    Friend WithEvents L_CoDiametroT As System.Windows.Forms.Label
    Friend WithEvents CoDiametroT As System.Windows.Forms.ComboBox
    Friend WithEvents U_CoDiametroT As System.Windows.Forms.Label
    Friend WithEvents L_t_s As System.Windows.Forms.Label
    Friend WithEvents t_s As System.Windows.Forms.TextBox
    Friend WithEvents U_t_s As System.Windows.Forms.Label
    Friend WithEvents L_t_rec As System.Windows.Forms.Label
    Friend WithEvents t_rec As System.Windows.Forms.TextBox
    Friend WithEvents U_t_rec As System.Windows.Forms.Label
    Friend WithEvents o_esf_0 As System.Windows.Forms.RadioButton
    Friend WithEvents o_esf_1 As System.Windows.Forms.RadioButton
    Friend WithEvents ChIndirectas As System.Windows.Forms.CheckBox
    Friend WithEvents ChLargaDuracion As System.Windows.Forms.CheckBox
    Friend WithEvents BHormigon As System.Windows.Forms.Button
    Friend WithEvents BAcero As System.Windows.Forms.Button
    Friend WithEvents L_fcd As System.Windows.Forms.Label
    Friend WithEvents LFcd As System.Windows.Forms.Label
    Friend WithEvents L_fyd As System.Windows.Forms.Label
    Friend WithEvents LFyd As System.Windows.Forms.Label
    Friend WithEvents GrResultados As System.Windows.Forms.GroupBox
    Friend WithEvents L_LAcEficaz As System.Windows.Forms.Label
    Friend WithEvents LAcEficaz As System.Windows.Forms.Label
    Friend WithEvents U_LAcEficaz As System.Windows.Forms.Label
    Friend WithEvents L_LSm As System.Windows.Forms.Label
    Friend WithEvents LSm As System.Windows.Forms.Label
    Friend WithEvents U_LSm As System.Windows.Forms.Label
    Friend WithEvents L_LMfis As System.Windows.Forms.Label
    Friend WithEvents LMfis As System.Windows.Forms.Label
    Friend WithEvents L_LSigmaS As System.Windows.Forms.Label
    Friend WithEvents LSigmaS As System.Windows.Forms.Label
    Friend WithEvents U_LSigmaS As System.Windows.Forms.Label
    Friend WithEvents L_LSigmaSr As System.Windows.Forms.Label
    Friend WithEvents LSigmaSr As System.Windows.Forms.Label
    Friend WithEvents U_LSigmaSr As System.Windows.Forms.Label
    Friend WithEvents L_LEsm As System.Windows.Forms.Label
    Friend WithEvents LEsm As System.Windows.Forms.Label
    Friend WithEvents U_LEsm As System.Windows.Forms.Label
    Friend WithEvents L_LWk As System.Windows.Forms.Label
    Friend WithEvents LWk As System.Windows.Forms.Label
    Friend WithEvents U_LWk As System.Windows.Forms.Label
    Friend WithEvents L_LWmax As System.Windows.Forms.Label
    Friend WithEvents LWmax As System.Windows.Forms.Label
    Friend WithEvents U_LWmax As System.Windows.Forms.Label
    Friend WithEvents LResultado As System.Windows.Forms.Label
    Friend WithEvents BCalcular As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
