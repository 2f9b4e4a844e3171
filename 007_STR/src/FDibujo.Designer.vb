<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDibujo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GrColores = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LColorMalla = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LColorFondo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LColorSeleccion = New System.Windows.Forms.Label()
        Me.LColorEjesLocales = New System.Windows.Forms.Label()
        Me.LColorEjesGlobales = New System.Windows.Forms.Label()
        Me.LColorEjes = New System.Windows.Forms.Label()
        Me.LColorApoyos = New System.Windows.Forms.Label()
        Me.LColorBarras = New System.Windows.Forms.Label()
        Me.LColorNudos = New System.Windows.Forms.Label()
        Me.FrGlobal = New System.Windows.Forms.GroupBox()
        Me.BPlanoTrabajo = New System.Windows.Forms.Button()
        Me.CoEjesRef = New System.Windows.Forms.CheckBox()
        Me.LPlanoTr = New System.Windows.Forms.Label()
        Me.CoEjesGlobales = New System.Windows.Forms.CheckBox()
        Me._ff_2 = New System.Windows.Forms.GroupBox()
        Me.GrCargas = New System.Windows.Forms.GroupBox()
        Me.TEscCargaS2 = New System.Windows.Forms.TextBox()
        Me.TEscCargaS1 = New System.Windows.Forms.TextBox()
        Me.TEscCargaR2 = New System.Windows.Forms.TextBox()
        Me.TEscCargaR1 = New System.Windows.Forms.TextBox()
        Me.TEscCargaP2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LColorCargasSuperficiales = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LColorCargasRepartidas = New System.Windows.Forms.Label()
        Me.LColorCargasPuntuales = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TEscCargaP1 = New System.Windows.Forms.TextBox()
        Me.CoCargasSoloSel = New System.Windows.Forms.CheckBox()
        Me.CoCargas = New System.Windows.Forms.CheckBox()
        Me._ff_1 = New System.Windows.Forms.GroupBox()
        Me.ChSeccionDibujo = New System.Windows.Forms.CheckBox()
        Me.LColorSimboloDiagrama = New System.Windows.Forms.Label()
        Me.LColorNumeracionBarras = New System.Windows.Forms.Label()
        Me.CoBarras = New System.Windows.Forms.CheckBox()
        Me.CoExcRotulas = New System.Windows.Forms.CheckBox()
        Me.CoRotulas = New System.Windows.Forms.CheckBox()
        Me.CoOcultarBarrasF = New System.Windows.Forms.CheckBox()
        Me.CoBarrasNombre = New System.Windows.Forms.CheckBox()
        Me.CoAnchoT = New System.Windows.Forms.CheckBox()
        Me.CoSimbolo = New System.Windows.Forms.CheckBox()
        Me.CoEjesLocales = New System.Windows.Forms.CheckBox()
        Me.CoMaterial = New System.Windows.Forms.CheckBox()
        Me.ChSeccion = New System.Windows.Forms.CheckBox()
        Me.CoBarrasNumeracion = New System.Windows.Forms.CheckBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me._ff_0 = New System.Windows.Forms.GroupBox()
        Me.ChZapatasPorTipos = New System.Windows.Forms.CheckBox()
        Me.CoZapatas = New System.Windows.Forms.CheckBox()
        Me.CoApoyos = New System.Windows.Forms.CheckBox()
        Me.LColorNumeracionNudos = New System.Windows.Forms.Label()
        Me.CoNudosNumeracion = New System.Windows.Forms.CheckBox()
        Me.CoNudos = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TCoeficienteRotulas = New System.Windows.Forms.TextBox()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabVisualizar = New System.Windows.Forms.TabPage()
        Me.TabVarios = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RaRotulasCoeficiente = New System.Windows.Forms.RadioButton()
        Me.RaRotulasFijo = New System.Windows.Forms.RadioButton()
        Me.LRadioRotulas = New System.Windows.Forms.Label()
        Me.TRadioRotulas = New System.Windows.Forms.TextBox()
        Me.GrEscala = New System.Windows.Forms.GroupBox()
        Me.TEscalaTension = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TEscalaTorsor = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TEscalaFlector = New System.Windows.Forms.TextBox()
        Me.TEscalaCortante = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TEscalaAxil = New System.Windows.Forms.TextBox()
        Me.TEscalaDeformada = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TRadioAccion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fr_c = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TGrosorBarrasSel = New System.Windows.Forms.TextBox()
        Me.TGrosorBarras = New System.Windows.Forms.TextBox()
        Me._lp_7 = New System.Windows.Forms.Label()
        Me._lp_3 = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.GrColores.SuspendLayout()
        Me.FrGlobal.SuspendLayout()
        Me._ff_2.SuspendLayout()
        Me.GrCargas.SuspendLayout()
        Me._ff_1.SuspendLayout()
        Me._ff_0.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabVisualizar.SuspendLayout()
        Me.TabVarios.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrEscala.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.fr_c.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrColores
        '
        Me.GrColores.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrColores.BackColor = System.Drawing.Color.Transparent
        Me.GrColores.Controls.Add(Me.Label1)
        Me.GrColores.Controls.Add(Me.LColorMalla)
        Me.GrColores.Controls.Add(Me.Label3)
        Me.GrColores.Controls.Add(Me.LColorFondo)
        Me.GrColores.Controls.Add(Me.Label2)
        Me.GrColores.Controls.Add(Me.LColorSeleccion)
        Me.GrColores.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrColores.Location = New System.Drawing.Point(15, 237)
        Me.GrColores.Name = "GrColores"
        Me.GrColores.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrColores.Size = New System.Drawing.Size(197, 100)
        Me.GrColores.TabIndex = 31
        Me.GrColores.TabStop = False
        Me.GrColores.Text = "Colores"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(19, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Malla"
        '
        'LColorMalla
        '
        Me.LColorMalla.BackColor = System.Drawing.SystemColors.Control
        Me.LColorMalla.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorMalla.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorMalla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorMalla.Location = New System.Drawing.Point(79, 71)
        Me.LColorMalla.Name = "LColorMalla"
        Me.LColorMalla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorMalla.Size = New System.Drawing.Size(33, 17)
        Me.LColorMalla.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Fondo"
        '
        'LColorFondo
        '
        Me.LColorFondo.BackColor = System.Drawing.SystemColors.Control
        Me.LColorFondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorFondo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorFondo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorFondo.Location = New System.Drawing.Point(79, 28)
        Me.LColorFondo.Name = "LColorFondo"
        Me.LColorFondo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorFondo.Size = New System.Drawing.Size(33, 17)
        Me.LColorFondo.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(19, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Selección"
        '
        'LColorSeleccion
        '
        Me.LColorSeleccion.BackColor = System.Drawing.SystemColors.Control
        Me.LColorSeleccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorSeleccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorSeleccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorSeleccion.Location = New System.Drawing.Point(79, 49)
        Me.LColorSeleccion.Name = "LColorSeleccion"
        Me.LColorSeleccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorSeleccion.Size = New System.Drawing.Size(33, 17)
        Me.LColorSeleccion.TabIndex = 27
        '
        'LColorEjesLocales
        '
        Me.LColorEjesLocales.BackColor = System.Drawing.SystemColors.Control
        Me.LColorEjesLocales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorEjesLocales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorEjesLocales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorEjesLocales.Location = New System.Drawing.Point(6, 131)
        Me.LColorEjesLocales.Name = "LColorEjesLocales"
        Me.LColorEjesLocales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorEjesLocales.Size = New System.Drawing.Size(24, 17)
        Me.LColorEjesLocales.TabIndex = 44
        '
        'LColorEjesGlobales
        '
        Me.LColorEjesGlobales.BackColor = System.Drawing.SystemColors.Control
        Me.LColorEjesGlobales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorEjesGlobales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorEjesGlobales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorEjesGlobales.Location = New System.Drawing.Point(6, 98)
        Me.LColorEjesGlobales.Name = "LColorEjesGlobales"
        Me.LColorEjesGlobales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorEjesGlobales.Size = New System.Drawing.Size(24, 17)
        Me.LColorEjesGlobales.TabIndex = 7
        '
        'LColorEjes
        '
        Me.LColorEjes.BackColor = System.Drawing.SystemColors.Control
        Me.LColorEjes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorEjes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorEjes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorEjes.Location = New System.Drawing.Point(6, 50)
        Me.LColorEjes.Name = "LColorEjes"
        Me.LColorEjes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorEjes.Size = New System.Drawing.Size(24, 17)
        Me.LColorEjes.TabIndex = 40
        '
        'LColorApoyos
        '
        Me.LColorApoyos.BackColor = System.Drawing.SystemColors.Control
        Me.LColorApoyos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorApoyos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorApoyos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorApoyos.Location = New System.Drawing.Point(6, 54)
        Me.LColorApoyos.Name = "LColorApoyos"
        Me.LColorApoyos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorApoyos.Size = New System.Drawing.Size(24, 17)
        Me.LColorApoyos.TabIndex = 4
        '
        'LColorBarras
        '
        Me.LColorBarras.BackColor = System.Drawing.SystemColors.Control
        Me.LColorBarras.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorBarras.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorBarras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorBarras.Location = New System.Drawing.Point(6, 20)
        Me.LColorBarras.Name = "LColorBarras"
        Me.LColorBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorBarras.Size = New System.Drawing.Size(24, 17)
        Me.LColorBarras.TabIndex = 34
        '
        'LColorNudos
        '
        Me.LColorNudos.BackColor = System.Drawing.SystemColors.Control
        Me.LColorNudos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorNudos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorNudos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorNudos.Location = New System.Drawing.Point(6, 20)
        Me.LColorNudos.Name = "LColorNudos"
        Me.LColorNudos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorNudos.Size = New System.Drawing.Size(24, 17)
        Me.LColorNudos.TabIndex = 0
        '
        'FrGlobal
        '
        Me.FrGlobal.BackColor = System.Drawing.Color.Transparent
        Me.FrGlobal.Controls.Add(Me.BPlanoTrabajo)
        Me.FrGlobal.Controls.Add(Me.CoEjesRef)
        Me.FrGlobal.Controls.Add(Me.LColorEjes)
        Me.FrGlobal.Controls.Add(Me.LPlanoTr)
        Me.FrGlobal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrGlobal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrGlobal.Location = New System.Drawing.Point(7, 316)
        Me.FrGlobal.Name = "FrGlobal"
        Me.FrGlobal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrGlobal.Size = New System.Drawing.Size(399, 75)
        Me.FrGlobal.TabIndex = 30
        Me.FrGlobal.TabStop = False
        Me.FrGlobal.Text = "Otros"
        '
        'BPlanoTrabajo
        '
        Me.BPlanoTrabajo.BackColor = System.Drawing.SystemColors.Control
        Me.BPlanoTrabajo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPlanoTrabajo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPlanoTrabajo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPlanoTrabajo.Location = New System.Drawing.Point(75, 19)
        Me.BPlanoTrabajo.Name = "BPlanoTrabajo"
        Me.BPlanoTrabajo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPlanoTrabajo.Size = New System.Drawing.Size(37, 25)
        Me.BPlanoTrabajo.TabIndex = 23
        Me.BPlanoTrabajo.UseVisualStyleBackColor = False
        '
        'CoEjesRef
        '
        Me.CoEjesRef.AutoSize = True
        Me.CoEjesRef.BackColor = System.Drawing.Color.Transparent
        Me.CoEjesRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEjesRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEjesRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoEjesRef.Location = New System.Drawing.Point(35, 50)
        Me.CoEjesRef.Name = "CoEjesRef"
        Me.CoEjesRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEjesRef.Size = New System.Drawing.Size(96, 17)
        Me.CoEjesRef.TabIndex = 33
        Me.CoEjesRef.Tag = "Global axis"
        Me.CoEjesRef.Text = "Ejes referencia"
        Me.CoEjesRef.UseVisualStyleBackColor = False
        '
        'LPlanoTr
        '
        Me.LPlanoTr.AutoSize = True
        Me.LPlanoTr.BackColor = System.Drawing.Color.Transparent
        Me.LPlanoTr.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPlanoTr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPlanoTr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPlanoTr.Location = New System.Drawing.Point(32, 25)
        Me.LPlanoTr.Name = "LPlanoTr"
        Me.LPlanoTr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPlanoTr.Size = New System.Drawing.Size(34, 13)
        Me.LPlanoTr.TabIndex = 24
        Me.LPlanoTr.Text = "Plano"
        '
        'CoEjesGlobales
        '
        Me.CoEjesGlobales.AutoSize = True
        Me.CoEjesGlobales.BackColor = System.Drawing.Color.Transparent
        Me.CoEjesGlobales.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEjesGlobales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEjesGlobales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoEjesGlobales.Location = New System.Drawing.Point(35, 98)
        Me.CoEjesGlobales.Name = "CoEjesGlobales"
        Me.CoEjesGlobales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEjesGlobales.Size = New System.Drawing.Size(88, 17)
        Me.CoEjesGlobales.TabIndex = 8
        Me.CoEjesGlobales.Tag = "Global axis"
        Me.CoEjesGlobales.Text = "Ejes globales"
        Me.CoEjesGlobales.UseVisualStyleBackColor = False
        '
        '_ff_2
        '
        Me._ff_2.BackColor = System.Drawing.Color.Transparent
        Me._ff_2.Controls.Add(Me.GrCargas)
        Me._ff_2.Controls.Add(Me.CoCargasSoloSel)
        Me._ff_2.Controls.Add(Me.CoCargas)
        Me._ff_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ff_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me._ff_2.Location = New System.Drawing.Point(6, 161)
        Me._ff_2.Name = "_ff_2"
        Me._ff_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ff_2.Size = New System.Drawing.Size(198, 149)
        Me._ff_2.TabIndex = 28
        Me._ff_2.TabStop = False
        Me._ff_2.Tag = "Other"
        Me._ff_2.Text = "Cargas"
        '
        'GrCargas
        '
        Me.GrCargas.Controls.Add(Me.TEscCargaS2)
        Me.GrCargas.Controls.Add(Me.TEscCargaS1)
        Me.GrCargas.Controls.Add(Me.TEscCargaR2)
        Me.GrCargas.Controls.Add(Me.TEscCargaR1)
        Me.GrCargas.Controls.Add(Me.TEscCargaP2)
        Me.GrCargas.Controls.Add(Me.Label18)
        Me.GrCargas.Controls.Add(Me.Label6)
        Me.GrCargas.Controls.Add(Me.LColorCargasSuperficiales)
        Me.GrCargas.Controls.Add(Me.Label12)
        Me.GrCargas.Controls.Add(Me.Label8)
        Me.GrCargas.Controls.Add(Me.LColorCargasRepartidas)
        Me.GrCargas.Controls.Add(Me.LColorCargasPuntuales)
        Me.GrCargas.Controls.Add(Me.Label4)
        Me.GrCargas.Controls.Add(Me.TEscCargaP1)
        Me.GrCargas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrCargas.Location = New System.Drawing.Point(7, 42)
        Me.GrCargas.Name = "GrCargas"
        Me.GrCargas.Size = New System.Drawing.Size(186, 96)
        Me.GrCargas.TabIndex = 21
        Me.GrCargas.TabStop = False
        Me.GrCargas.Visible = False
        '
        'TEscCargaS2
        '
        Me.TEscCargaS2.AcceptsReturn = True
        Me.TEscCargaS2.BackColor = System.Drawing.Color.White
        Me.TEscCargaS2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscCargaS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscCargaS2.Location = New System.Drawing.Point(146, 71)
        Me.TEscCargaS2.MaxLength = 0
        Me.TEscCargaS2.Name = "TEscCargaS2"
        Me.TEscCargaS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscCargaS2.Size = New System.Drawing.Size(31, 20)
        Me.TEscCargaS2.TabIndex = 44
        Me.TEscCargaS2.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TEscCargaS2, "Escala de la flecha")
        '
        'TEscCargaS1
        '
        Me.TEscCargaS1.AcceptsReturn = True
        Me.TEscCargaS1.BackColor = System.Drawing.Color.White
        Me.TEscCargaS1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscCargaS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscCargaS1.Location = New System.Drawing.Point(114, 71)
        Me.TEscCargaS1.MaxLength = 0
        Me.TEscCargaS1.Name = "TEscCargaS1"
        Me.TEscCargaS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscCargaS1.Size = New System.Drawing.Size(31, 20)
        Me.TEscCargaS1.TabIndex = 43
        Me.TEscCargaS1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TEscCargaS1, "Escala de cargas superficiales")
        '
        'TEscCargaR2
        '
        Me.TEscCargaR2.AcceptsReturn = True
        Me.TEscCargaR2.BackColor = System.Drawing.Color.White
        Me.TEscCargaR2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscCargaR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscCargaR2.Location = New System.Drawing.Point(146, 50)
        Me.TEscCargaR2.MaxLength = 0
        Me.TEscCargaR2.Name = "TEscCargaR2"
        Me.TEscCargaR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscCargaR2.Size = New System.Drawing.Size(31, 20)
        Me.TEscCargaR2.TabIndex = 42
        Me.TEscCargaR2.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TEscCargaR2, "Escala de la flecha")
        '
        'TEscCargaR1
        '
        Me.TEscCargaR1.AcceptsReturn = True
        Me.TEscCargaR1.BackColor = System.Drawing.Color.White
        Me.TEscCargaR1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscCargaR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscCargaR1.Location = New System.Drawing.Point(114, 50)
        Me.TEscCargaR1.MaxLength = 0
        Me.TEscCargaR1.Name = "TEscCargaR1"
        Me.TEscCargaR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscCargaR1.Size = New System.Drawing.Size(31, 20)
        Me.TEscCargaR1.TabIndex = 41
        Me.TEscCargaR1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TEscCargaR1, "Escala de cargas repartidas")
        '
        'TEscCargaP2
        '
        Me.TEscCargaP2.AcceptsReturn = True
        Me.TEscCargaP2.BackColor = System.Drawing.Color.White
        Me.TEscCargaP2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscCargaP2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscCargaP2.Location = New System.Drawing.Point(146, 29)
        Me.TEscCargaP2.MaxLength = 0
        Me.TEscCargaP2.Name = "TEscCargaP2"
        Me.TEscCargaP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscCargaP2.Size = New System.Drawing.Size(31, 20)
        Me.TEscCargaP2.TabIndex = 40
        Me.TEscCargaP2.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TEscCargaP2, "Escala de la flecha")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(13, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "Color"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(44, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Superficiales"
        '
        'LColorCargasSuperficiales
        '
        Me.LColorCargasSuperficiales.BackColor = System.Drawing.SystemColors.Control
        Me.LColorCargasSuperficiales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorCargasSuperficiales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorCargasSuperficiales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorCargasSuperficiales.Location = New System.Drawing.Point(16, 72)
        Me.LColorCargasSuperficiales.Name = "LColorCargasSuperficiales"
        Me.LColorCargasSuperficiales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorCargasSuperficiales.Size = New System.Drawing.Size(24, 17)
        Me.LColorCargasSuperficiales.TabIndex = 37
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(44, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Repartidas"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(44, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Puntuales"
        '
        'LColorCargasRepartidas
        '
        Me.LColorCargasRepartidas.BackColor = System.Drawing.SystemColors.Control
        Me.LColorCargasRepartidas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorCargasRepartidas.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorCargasRepartidas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorCargasRepartidas.Location = New System.Drawing.Point(16, 52)
        Me.LColorCargasRepartidas.Name = "LColorCargasRepartidas"
        Me.LColorCargasRepartidas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorCargasRepartidas.Size = New System.Drawing.Size(24, 17)
        Me.LColorCargasRepartidas.TabIndex = 34
        '
        'LColorCargasPuntuales
        '
        Me.LColorCargasPuntuales.BackColor = System.Drawing.SystemColors.Control
        Me.LColorCargasPuntuales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorCargasPuntuales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorCargasPuntuales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorCargasPuntuales.Location = New System.Drawing.Point(16, 32)
        Me.LColorCargasPuntuales.Name = "LColorCargasPuntuales"
        Me.LColorCargasPuntuales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorCargasPuntuales.Size = New System.Drawing.Size(24, 17)
        Me.LColorCargasPuntuales.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(115, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Escalas"
        '
        'TEscCargaP1
        '
        Me.TEscCargaP1.AcceptsReturn = True
        Me.TEscCargaP1.BackColor = System.Drawing.Color.White
        Me.TEscCargaP1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscCargaP1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscCargaP1.Location = New System.Drawing.Point(114, 29)
        Me.TEscCargaP1.MaxLength = 0
        Me.TEscCargaP1.Name = "TEscCargaP1"
        Me.TEscCargaP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscCargaP1.Size = New System.Drawing.Size(31, 20)
        Me.TEscCargaP1.TabIndex = 18
        Me.TEscCargaP1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TEscCargaP1, "Escala cargas puntuales")
        '
        'CoCargasSoloSel
        '
        Me.CoCargasSoloSel.AutoSize = True
        Me.CoCargasSoloSel.BackColor = System.Drawing.Color.Transparent
        Me.CoCargasSoloSel.Checked = True
        Me.CoCargasSoloSel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CoCargasSoloSel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoCargasSoloSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoCargasSoloSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoCargasSoloSel.Location = New System.Drawing.Point(92, 19)
        Me.CoCargasSoloSel.Name = "CoCargasSoloSel"
        Me.CoCargasSoloSel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoCargasSoloSel.Size = New System.Drawing.Size(98, 17)
        Me.CoCargasSoloSel.TabIndex = 20
        Me.CoCargasSoloSel.Tag = "Loads"
        Me.CoCargasSoloSel.Text = "Sólo selección "
        Me.CoCargasSoloSel.UseVisualStyleBackColor = False
        Me.CoCargasSoloSel.Visible = False
        '
        'CoCargas
        '
        Me.CoCargas.AutoSize = True
        Me.CoCargas.BackColor = System.Drawing.Color.Transparent
        Me.CoCargas.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoCargas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoCargas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoCargas.Location = New System.Drawing.Point(35, 19)
        Me.CoCargas.Name = "CoCargas"
        Me.CoCargas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoCargas.Size = New System.Drawing.Size(59, 17)
        Me.CoCargas.TabIndex = 17
        Me.CoCargas.Tag = "Loads"
        Me.CoCargas.Text = "Cargas"
        Me.CoCargas.UseVisualStyleBackColor = False
        '
        '_ff_1
        '
        Me._ff_1.BackColor = System.Drawing.Color.Transparent
        Me._ff_1.Controls.Add(Me.ChSeccionDibujo)
        Me._ff_1.Controls.Add(Me.LColorSimboloDiagrama)
        Me._ff_1.Controls.Add(Me.LColorNumeracionBarras)
        Me._ff_1.Controls.Add(Me.CoBarras)
        Me._ff_1.Controls.Add(Me.LColorEjesLocales)
        Me._ff_1.Controls.Add(Me.CoExcRotulas)
        Me._ff_1.Controls.Add(Me.LColorBarras)
        Me._ff_1.Controls.Add(Me.CoRotulas)
        Me._ff_1.Controls.Add(Me.CoOcultarBarrasF)
        Me._ff_1.Controls.Add(Me.CoBarrasNombre)
        Me._ff_1.Controls.Add(Me.CoAnchoT)
        Me._ff_1.Controls.Add(Me.CoSimbolo)
        Me._ff_1.Controls.Add(Me.CoEjesLocales)
        Me._ff_1.Controls.Add(Me.CoMaterial)
        Me._ff_1.Controls.Add(Me.ChSeccion)
        Me._ff_1.Controls.Add(Me.CoBarrasNumeracion)
        Me._ff_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ff_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me._ff_1.Location = New System.Drawing.Point(210, 6)
        Me._ff_1.Name = "_ff_1"
        Me._ff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ff_1.Size = New System.Drawing.Size(195, 304)
        Me._ff_1.TabIndex = 26
        Me._ff_1.TabStop = False
        Me._ff_1.Tag = "Members"
        Me._ff_1.Text = "Barras"
        '
        'ChSeccionDibujo
        '
        Me.ChSeccionDibujo.AutoSize = True
        Me.ChSeccionDibujo.BackColor = System.Drawing.Color.Transparent
        Me.ChSeccionDibujo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSeccionDibujo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChSeccionDibujo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSeccionDibujo.Location = New System.Drawing.Point(120, 82)
        Me.ChSeccionDibujo.Name = "ChSeccionDibujo"
        Me.ChSeccionDibujo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChSeccionDibujo.Size = New System.Drawing.Size(65, 17)
        Me.ChSeccionDibujo.TabIndex = 47
        Me.ChSeccionDibujo.Tag = "Section"
        Me.ChSeccionDibujo.Text = "Sección"
        Me.ChSeccionDibujo.UseVisualStyleBackColor = False
        '
        'LColorSimboloDiagrama
        '
        Me.LColorSimboloDiagrama.BackColor = System.Drawing.SystemColors.Control
        Me.LColorSimboloDiagrama.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorSimboloDiagrama.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorSimboloDiagrama.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorSimboloDiagrama.Location = New System.Drawing.Point(6, 164)
        Me.LColorSimboloDiagrama.Name = "LColorSimboloDiagrama"
        Me.LColorSimboloDiagrama.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorSimboloDiagrama.Size = New System.Drawing.Size(24, 17)
        Me.LColorSimboloDiagrama.TabIndex = 46
        '
        'LColorNumeracionBarras
        '
        Me.LColorNumeracionBarras.BackColor = System.Drawing.SystemColors.Control
        Me.LColorNumeracionBarras.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorNumeracionBarras.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorNumeracionBarras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorNumeracionBarras.Location = New System.Drawing.Point(6, 37)
        Me.LColorNumeracionBarras.Name = "LColorNumeracionBarras"
        Me.LColorNumeracionBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorNumeracionBarras.Size = New System.Drawing.Size(24, 17)
        Me.LColorNumeracionBarras.TabIndex = 45
        '
        'CoBarras
        '
        Me.CoBarras.AutoSize = True
        Me.CoBarras.BackColor = System.Drawing.Color.Transparent
        Me.CoBarras.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoBarras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoBarras.Location = New System.Drawing.Point(36, 20)
        Me.CoBarras.Name = "CoBarras"
        Me.CoBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoBarras.Size = New System.Drawing.Size(91, 17)
        Me.CoBarras.TabIndex = 33
        Me.CoBarras.Tag = "Label"
        Me.CoBarras.Text = "Dibujar barras"
        Me.CoBarras.UseVisualStyleBackColor = False
        '
        'CoExcRotulas
        '
        Me.CoExcRotulas.AutoSize = True
        Me.CoExcRotulas.BackColor = System.Drawing.Color.Transparent
        Me.CoExcRotulas.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoExcRotulas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoExcRotulas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoExcRotulas.Location = New System.Drawing.Point(95, 232)
        Me.CoExcRotulas.Name = "CoExcRotulas"
        Me.CoExcRotulas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoExcRotulas.Size = New System.Drawing.Size(90, 17)
        Me.CoExcRotulas.TabIndex = 32
        Me.CoExcRotulas.Tag = "Local axis"
        Me.CoExcRotulas.Text = "Excentricidad"
        Me.CoExcRotulas.UseVisualStyleBackColor = False
        '
        'CoRotulas
        '
        Me.CoRotulas.AutoSize = True
        Me.CoRotulas.BackColor = System.Drawing.Color.Transparent
        Me.CoRotulas.Checked = True
        Me.CoRotulas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CoRotulas.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoRotulas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoRotulas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoRotulas.Location = New System.Drawing.Point(36, 232)
        Me.CoRotulas.Name = "CoRotulas"
        Me.CoRotulas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoRotulas.Size = New System.Drawing.Size(62, 17)
        Me.CoRotulas.TabIndex = 31
        Me.CoRotulas.Tag = "Local axis"
        Me.CoRotulas.Text = "Rótulas"
        Me.CoRotulas.UseVisualStyleBackColor = False
        '
        'CoOcultarBarrasF
        '
        Me.CoOcultarBarrasF.AutoSize = True
        Me.CoOcultarBarrasF.BackColor = System.Drawing.Color.Transparent
        Me.CoOcultarBarrasF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoOcultarBarrasF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoOcultarBarrasF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoOcultarBarrasF.Location = New System.Drawing.Point(36, 199)
        Me.CoOcultarBarrasF.Name = "CoOcultarBarrasF"
        Me.CoOcultarBarrasF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoOcultarBarrasF.Size = New System.Drawing.Size(136, 17)
        Me.CoOcultarBarrasF.TabIndex = 30
        Me.CoOcultarBarrasF.Tag = "Local axis"
        Me.CoOcultarBarrasF.Text = "Ocultar barras fictíceas"
        Me.CoOcultarBarrasF.UseVisualStyleBackColor = False
        '
        'CoBarrasNombre
        '
        Me.CoBarrasNombre.AutoSize = True
        Me.CoBarrasNombre.BackColor = System.Drawing.Color.Transparent
        Me.CoBarrasNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBarrasNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoBarrasNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoBarrasNombre.Location = New System.Drawing.Point(36, 54)
        Me.CoBarrasNombre.Name = "CoBarrasNombre"
        Me.CoBarrasNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoBarrasNombre.Size = New System.Drawing.Size(63, 17)
        Me.CoBarrasNombre.TabIndex = 6
        Me.CoBarrasNombre.Tag = "Label"
        Me.CoBarrasNombre.Text = "Nombre"
        Me.CoBarrasNombre.UseVisualStyleBackColor = False
        '
        'CoAnchoT
        '
        Me.CoAnchoT.AutoSize = True
        Me.CoAnchoT.BackColor = System.Drawing.Color.Transparent
        Me.CoAnchoT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAnchoT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoAnchoT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoAnchoT.Location = New System.Drawing.Point(36, 147)
        Me.CoAnchoT.Name = "CoAnchoT"
        Me.CoAnchoT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAnchoT.Size = New System.Drawing.Size(100, 17)
        Me.CoAnchoT.TabIndex = 10
        Me.CoAnchoT.Tag = "Diagram symbol"
        Me.CoAnchoT.Text = "Ancho tributario"
        Me.CoAnchoT.UseVisualStyleBackColor = False
        '
        'CoSimbolo
        '
        Me.CoSimbolo.AutoSize = True
        Me.CoSimbolo.BackColor = System.Drawing.Color.Transparent
        Me.CoSimbolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoSimbolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoSimbolo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoSimbolo.Location = New System.Drawing.Point(36, 164)
        Me.CoSimbolo.Name = "CoSimbolo"
        Me.CoSimbolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoSimbolo.Size = New System.Drawing.Size(128, 17)
        Me.CoSimbolo.TabIndex = 11
        Me.CoSimbolo.Tag = "Diagram symbol"
        Me.CoSimbolo.Text = "Símbolo del diagrama"
        Me.CoSimbolo.UseVisualStyleBackColor = False
        '
        'CoEjesLocales
        '
        Me.CoEjesLocales.AutoSize = True
        Me.CoEjesLocales.BackColor = System.Drawing.Color.Transparent
        Me.CoEjesLocales.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEjesLocales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEjesLocales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoEjesLocales.Location = New System.Drawing.Point(36, 131)
        Me.CoEjesLocales.Name = "CoEjesLocales"
        Me.CoEjesLocales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEjesLocales.Size = New System.Drawing.Size(82, 17)
        Me.CoEjesLocales.TabIndex = 9
        Me.CoEjesLocales.Tag = "Local axis"
        Me.CoEjesLocales.Text = "Ejes locales"
        Me.CoEjesLocales.UseVisualStyleBackColor = False
        '
        'CoMaterial
        '
        Me.CoMaterial.AutoSize = True
        Me.CoMaterial.BackColor = System.Drawing.Color.Transparent
        Me.CoMaterial.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoMaterial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoMaterial.Location = New System.Drawing.Point(36, 98)
        Me.CoMaterial.Name = "CoMaterial"
        Me.CoMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoMaterial.Size = New System.Drawing.Size(77, 17)
        Me.CoMaterial.TabIndex = 8
        Me.CoMaterial.Text = "Nº material"
        Me.CoMaterial.UseVisualStyleBackColor = False
        '
        'ChSeccion
        '
        Me.ChSeccion.AutoSize = True
        Me.ChSeccion.BackColor = System.Drawing.Color.Transparent
        Me.ChSeccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSeccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChSeccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSeccion.Location = New System.Drawing.Point(36, 82)
        Me.ChSeccion.Name = "ChSeccion"
        Me.ChSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChSeccion.Size = New System.Drawing.Size(78, 17)
        Me.ChSeccion.TabIndex = 7
        Me.ChSeccion.Tag = "Section"
        Me.ChSeccion.Text = "Nº sección"
        Me.ChSeccion.UseVisualStyleBackColor = False
        '
        'CoBarrasNumeracion
        '
        Me.CoBarrasNumeracion.AutoSize = True
        Me.CoBarrasNumeracion.BackColor = System.Drawing.Color.Transparent
        Me.CoBarrasNumeracion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBarrasNumeracion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoBarrasNumeracion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoBarrasNumeracion.Location = New System.Drawing.Point(36, 37)
        Me.CoBarrasNumeracion.Name = "CoBarrasNumeracion"
        Me.CoBarrasNumeracion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoBarrasNumeracion.Size = New System.Drawing.Size(130, 17)
        Me.CoBarrasNumeracion.TabIndex = 5
        Me.CoBarrasNumeracion.Tag = "Label"
        Me.CoBarrasNumeracion.Text = "Numeración de barras"
        Me.CoBarrasNumeracion.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Resources.Aceptar_16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(341, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(91, 29)
        Me.BCerrar.TabIndex = 29
        Me.BCerrar.Tag = "(F3) &Close"
        Me.BCerrar.Text = "(F3) &Aceptar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        '_ff_0
        '
        Me._ff_0.BackColor = System.Drawing.Color.Transparent
        Me._ff_0.Controls.Add(Me.ChZapatasPorTipos)
        Me._ff_0.Controls.Add(Me.CoZapatas)
        Me._ff_0.Controls.Add(Me.CoApoyos)
        Me._ff_0.Controls.Add(Me.LColorNumeracionNudos)
        Me._ff_0.Controls.Add(Me.LColorEjesGlobales)
        Me._ff_0.Controls.Add(Me.LColorApoyos)
        Me._ff_0.Controls.Add(Me.CoEjesGlobales)
        Me._ff_0.Controls.Add(Me.CoNudosNumeracion)
        Me._ff_0.Controls.Add(Me.LColorNudos)
        Me._ff_0.Controls.Add(Me.CoNudos)
        Me._ff_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ff_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me._ff_0.Location = New System.Drawing.Point(6, 6)
        Me._ff_0.Name = "_ff_0"
        Me._ff_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ff_0.Size = New System.Drawing.Size(198, 148)
        Me._ff_0.TabIndex = 27
        Me._ff_0.TabStop = False
        Me._ff_0.Tag = "Nodes"
        Me._ff_0.Text = "Nudos"
        '
        'ChZapatasPorTipos
        '
        Me.ChZapatasPorTipos.AutoSize = True
        Me.ChZapatasPorTipos.BackColor = System.Drawing.Color.Transparent
        Me.ChZapatasPorTipos.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChZapatasPorTipos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChZapatasPorTipos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChZapatasPorTipos.Location = New System.Drawing.Point(120, 73)
        Me.ChZapatasPorTipos.Name = "ChZapatasPorTipos"
        Me.ChZapatasPorTipos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChZapatasPorTipos.Size = New System.Drawing.Size(67, 17)
        Me.ChZapatasPorTipos.TabIndex = 9
        Me.ChZapatasPorTipos.Tag = "Supports"
        Me.ChZapatasPorTipos.Text = "Por tipos"
        Me.ChZapatasPorTipos.UseVisualStyleBackColor = False
        Me.ChZapatasPorTipos.Visible = False
        '
        'CoZapatas
        '
        Me.CoZapatas.AutoSize = True
        Me.CoZapatas.BackColor = System.Drawing.Color.Transparent
        Me.CoZapatas.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoZapatas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoZapatas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoZapatas.Location = New System.Drawing.Point(54, 73)
        Me.CoZapatas.Name = "CoZapatas"
        Me.CoZapatas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoZapatas.Size = New System.Drawing.Size(65, 17)
        Me.CoZapatas.TabIndex = 6
        Me.CoZapatas.Tag = "Supports"
        Me.CoZapatas.Text = "Zapatas"
        Me.CoZapatas.UseVisualStyleBackColor = False
        '
        'CoApoyos
        '
        Me.CoApoyos.AutoSize = True
        Me.CoApoyos.BackColor = System.Drawing.Color.Transparent
        Me.CoApoyos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoApoyos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoApoyos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoApoyos.Location = New System.Drawing.Point(35, 54)
        Me.CoApoyos.Name = "CoApoyos"
        Me.CoApoyos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoApoyos.Size = New System.Drawing.Size(61, 17)
        Me.CoApoyos.TabIndex = 5
        Me.CoApoyos.Tag = "Supports"
        Me.CoApoyos.Text = "Apoyos"
        Me.CoApoyos.UseVisualStyleBackColor = False
        '
        'LColorNumeracionNudos
        '
        Me.LColorNumeracionNudos.BackColor = System.Drawing.SystemColors.Control
        Me.LColorNumeracionNudos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColorNumeracionNudos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorNumeracionNudos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColorNumeracionNudos.Location = New System.Drawing.Point(6, 37)
        Me.LColorNumeracionNudos.Name = "LColorNumeracionNudos"
        Me.LColorNumeracionNudos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorNumeracionNudos.Size = New System.Drawing.Size(24, 17)
        Me.LColorNumeracionNudos.TabIndex = 2
        '
        'CoNudosNumeracion
        '
        Me.CoNudosNumeracion.AutoSize = True
        Me.CoNudosNumeracion.BackColor = System.Drawing.Color.Transparent
        Me.CoNudosNumeracion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoNudosNumeracion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoNudosNumeracion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoNudosNumeracion.Location = New System.Drawing.Point(35, 37)
        Me.CoNudosNumeracion.Name = "CoNudosNumeracion"
        Me.CoNudosNumeracion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoNudosNumeracion.Size = New System.Drawing.Size(130, 17)
        Me.CoNudosNumeracion.TabIndex = 3
        Me.CoNudosNumeracion.Tag = "Label"
        Me.CoNudosNumeracion.Text = "Numeración de nudos"
        Me.CoNudosNumeracion.UseVisualStyleBackColor = False
        '
        'CoNudos
        '
        Me.CoNudos.AutoSize = True
        Me.CoNudos.BackColor = System.Drawing.Color.Transparent
        Me.CoNudos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoNudos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoNudos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoNudos.Location = New System.Drawing.Point(35, 20)
        Me.CoNudos.Name = "CoNudos"
        Me.CoNudos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoNudos.Size = New System.Drawing.Size(95, 17)
        Me.CoNudos.TabIndex = 1
        Me.CoNudos.Tag = "Nodes"
        Me.CoNudos.Text = "Dubujar nudos"
        Me.CoNudos.UseVisualStyleBackColor = False
        '
        'TCoeficienteRotulas
        '
        Me.TCoeficienteRotulas.AcceptsReturn = True
        Me.TCoeficienteRotulas.BackColor = System.Drawing.Color.White
        Me.TCoeficienteRotulas.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCoeficienteRotulas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCoeficienteRotulas.Location = New System.Drawing.Point(110, 44)
        Me.TCoeficienteRotulas.MaxLength = 0
        Me.TCoeficienteRotulas.Name = "TCoeficienteRotulas"
        Me.TCoeficienteRotulas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCoeficienteRotulas.Size = New System.Drawing.Size(51, 20)
        Me.TCoeficienteRotulas.TabIndex = 72
        Me.ToolTip1.SetToolTip(Me.TCoeficienteRotulas, "Por ejemplo: 0.2*E")
        Me.TCoeficienteRotulas.Visible = False
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabVisualizar)
        Me.TabC.Controls.Add(Me.TabVarios)
        Me.TabC.Location = New System.Drawing.Point(12, 53)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(420, 423)
        Me.TabC.TabIndex = 32
        '
        'TabVisualizar
        '
        Me.TabVisualizar.Controls.Add(Me._ff_0)
        Me.TabVisualizar.Controls.Add(Me._ff_1)
        Me.TabVisualizar.Controls.Add(Me.FrGlobal)
        Me.TabVisualizar.Controls.Add(Me._ff_2)
        Me.TabVisualizar.Location = New System.Drawing.Point(4, 22)
        Me.TabVisualizar.Name = "TabVisualizar"
        Me.TabVisualizar.Padding = New System.Windows.Forms.Padding(3)
        Me.TabVisualizar.Size = New System.Drawing.Size(412, 397)
        Me.TabVisualizar.TabIndex = 0
        Me.TabVisualizar.Text = "Visualizar"
        Me.TabVisualizar.UseVisualStyleBackColor = True
        '
        'TabVarios
        '
        Me.TabVarios.Controls.Add(Me.GroupBox2)
        Me.TabVarios.Controls.Add(Me.GrEscala)
        Me.TabVarios.Controls.Add(Me.GrColores)
        Me.TabVarios.Controls.Add(Me.GroupBox1)
        Me.TabVarios.Controls.Add(Me.fr_c)
        Me.TabVarios.Location = New System.Drawing.Point(4, 22)
        Me.TabVarios.Name = "TabVarios"
        Me.TabVarios.Size = New System.Drawing.Size(412, 397)
        Me.TabVarios.TabIndex = 2
        Me.TabVarios.Text = "Varios"
        Me.TabVarios.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RaRotulasCoeficiente)
        Me.GroupBox2.Controls.Add(Me.TCoeficienteRotulas)
        Me.GroupBox2.Controls.Add(Me.RaRotulasFijo)
        Me.GroupBox2.Controls.Add(Me.LRadioRotulas)
        Me.GroupBox2.Controls.Add(Me.TRadioRotulas)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(16, 145)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(197, 76)
        Me.GroupBox2.TabIndex = 67
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Radio de rótulas"
        '
        'RaRotulasCoeficiente
        '
        Me.RaRotulasCoeficiente.AutoSize = True
        Me.RaRotulasCoeficiente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaRotulasCoeficiente.Location = New System.Drawing.Point(8, 45)
        Me.RaRotulasCoeficiente.Name = "RaRotulasCoeficiente"
        Me.RaRotulasCoeficiente.Size = New System.Drawing.Size(96, 17)
        Me.RaRotulasCoeficiente.TabIndex = 74
        Me.RaRotulasCoeficiente.Text = "Coeficiente x E"
        Me.RaRotulasCoeficiente.UseVisualStyleBackColor = True
        '
        'RaRotulasFijo
        '
        Me.RaRotulasFijo.AutoSize = True
        Me.RaRotulasFijo.Checked = True
        Me.RaRotulasFijo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaRotulasFijo.Location = New System.Drawing.Point(8, 24)
        Me.RaRotulasFijo.Name = "RaRotulasFijo"
        Me.RaRotulasFijo.Size = New System.Drawing.Size(80, 17)
        Me.RaRotulasFijo.TabIndex = 71
        Me.RaRotulasFijo.TabStop = True
        Me.RaRotulasFijo.Text = "Tamaño fijo"
        Me.RaRotulasFijo.UseVisualStyleBackColor = True
        '
        'LRadioRotulas
        '
        Me.LRadioRotulas.AutoSize = True
        Me.LRadioRotulas.BackColor = System.Drawing.Color.Transparent
        Me.LRadioRotulas.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRadioRotulas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRadioRotulas.Location = New System.Drawing.Point(163, 26)
        Me.LRadioRotulas.Name = "LRadioRotulas"
        Me.LRadioRotulas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRadioRotulas.Size = New System.Drawing.Size(23, 13)
        Me.LRadioRotulas.TabIndex = 70
        Me.LRadioRotulas.Tag = "Members width"
        Me.LRadioRotulas.Text = "mm"
        '
        'TRadioRotulas
        '
        Me.TRadioRotulas.AcceptsReturn = True
        Me.TRadioRotulas.BackColor = System.Drawing.Color.White
        Me.TRadioRotulas.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRadioRotulas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRadioRotulas.Location = New System.Drawing.Point(110, 23)
        Me.TRadioRotulas.MaxLength = 0
        Me.TRadioRotulas.Name = "TRadioRotulas"
        Me.TRadioRotulas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRadioRotulas.Size = New System.Drawing.Size(51, 20)
        Me.TRadioRotulas.TabIndex = 47
        '
        'GrEscala
        '
        Me.GrEscala.BackColor = System.Drawing.Color.Transparent
        Me.GrEscala.Controls.Add(Me.TEscalaTension)
        Me.GrEscala.Controls.Add(Me.Label17)
        Me.GrEscala.Controls.Add(Me.TEscalaTorsor)
        Me.GrEscala.Controls.Add(Me.Label16)
        Me.GrEscala.Controls.Add(Me.TEscalaFlector)
        Me.GrEscala.Controls.Add(Me.TEscalaCortante)
        Me.GrEscala.Controls.Add(Me.Label7)
        Me.GrEscala.Controls.Add(Me.Label13)
        Me.GrEscala.Controls.Add(Me.TEscalaAxil)
        Me.GrEscala.Controls.Add(Me.TEscalaDeformada)
        Me.GrEscala.Controls.Add(Me.Label14)
        Me.GrEscala.Controls.Add(Me.Label15)
        Me.GrEscala.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEscala.Location = New System.Drawing.Point(219, 13)
        Me.GrEscala.Name = "GrEscala"
        Me.GrEscala.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrEscala.Size = New System.Drawing.Size(180, 150)
        Me.GrEscala.TabIndex = 66
        Me.GrEscala.TabStop = False
        Me.GrEscala.Text = "Escala visualización por defecto"
        '
        'TEscalaTension
        '
        Me.TEscalaTension.AcceptsReturn = True
        Me.TEscalaTension.BackColor = System.Drawing.Color.White
        Me.TEscalaTension.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaTension.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaTension.Location = New System.Drawing.Point(94, 123)
        Me.TEscalaTension.MaxLength = 0
        Me.TEscalaTension.Name = "TEscalaTension"
        Me.TEscalaTension.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaTension.Size = New System.Drawing.Size(54, 20)
        Me.TEscalaTension.TabIndex = 76
        Me.TEscalaTension.Text = "1"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(19, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(56, 13)
        Me.Label17.TabIndex = 77
        Me.Label17.Tag = ""
        Me.Label17.Text = "Tensiones"
        '
        'TEscalaTorsor
        '
        Me.TEscalaTorsor.AcceptsReturn = True
        Me.TEscalaTorsor.BackColor = System.Drawing.Color.White
        Me.TEscalaTorsor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaTorsor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaTorsor.Location = New System.Drawing.Point(94, 102)
        Me.TEscalaTorsor.MaxLength = 0
        Me.TEscalaTorsor.Name = "TEscalaTorsor"
        Me.TEscalaTorsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaTorsor.Size = New System.Drawing.Size(54, 20)
        Me.TEscalaTorsor.TabIndex = 74
        Me.TEscalaTorsor.Text = "1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(19, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(48, 13)
        Me.Label16.TabIndex = 75
        Me.Label16.Tag = ""
        Me.Label16.Text = "Torsores"
        '
        'TEscalaFlector
        '
        Me.TEscalaFlector.AcceptsReturn = True
        Me.TEscalaFlector.BackColor = System.Drawing.Color.White
        Me.TEscalaFlector.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaFlector.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaFlector.Location = New System.Drawing.Point(94, 81)
        Me.TEscalaFlector.MaxLength = 0
        Me.TEscalaFlector.Name = "TEscalaFlector"
        Me.TEscalaFlector.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaFlector.Size = New System.Drawing.Size(54, 20)
        Me.TEscalaFlector.TabIndex = 72
        Me.TEscalaFlector.Text = "1"
        '
        'TEscalaCortante
        '
        Me.TEscalaCortante.AcceptsReturn = True
        Me.TEscalaCortante.BackColor = System.Drawing.Color.White
        Me.TEscalaCortante.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaCortante.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaCortante.Location = New System.Drawing.Point(94, 60)
        Me.TEscalaCortante.MaxLength = 0
        Me.TEscalaCortante.Name = "TEscalaCortante"
        Me.TEscalaCortante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaCortante.Size = New System.Drawing.Size(54, 20)
        Me.TEscalaCortante.TabIndex = 70
        Me.TEscalaCortante.Text = "1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(19, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 73
        Me.Label7.Tag = ""
        Me.Label7.Text = "Flectores"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(19, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 71
        Me.Label13.Tag = ""
        Me.Label13.Text = "Cortantes"
        '
        'TEscalaAxil
        '
        Me.TEscalaAxil.AcceptsReturn = True
        Me.TEscalaAxil.BackColor = System.Drawing.Color.White
        Me.TEscalaAxil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaAxil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaAxil.Location = New System.Drawing.Point(94, 39)
        Me.TEscalaAxil.MaxLength = 0
        Me.TEscalaAxil.Name = "TEscalaAxil"
        Me.TEscalaAxil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaAxil.Size = New System.Drawing.Size(54, 20)
        Me.TEscalaAxil.TabIndex = 68
        Me.TEscalaAxil.Text = "1"
        '
        'TEscalaDeformada
        '
        Me.TEscalaDeformada.AcceptsReturn = True
        Me.TEscalaDeformada.BackColor = System.Drawing.Color.White
        Me.TEscalaDeformada.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaDeformada.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaDeformada.Location = New System.Drawing.Point(94, 18)
        Me.TEscalaDeformada.MaxLength = 0
        Me.TEscalaDeformada.Name = "TEscalaDeformada"
        Me.TEscalaDeformada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaDeformada.Size = New System.Drawing.Size(54, 20)
        Me.TEscalaDeformada.TabIndex = 47
        Me.TEscalaDeformada.Text = "100"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(19, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 69
        Me.Label14.Tag = ""
        Me.Label14.Text = "Axiles"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(19, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 48
        Me.Label15.Tag = ""
        Me.Label15.Text = "Deformadas"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TRadioAccion)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(15, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(197, 48)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selección y dibujo de nudos"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(164, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Tag = "Members width"
        Me.Label9.Text = "mm"
        '
        'TRadioAccion
        '
        Me.TRadioAccion.AcceptsReturn = True
        Me.TRadioAccion.BackColor = System.Drawing.Color.White
        Me.TRadioAccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRadioAccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRadioAccion.Location = New System.Drawing.Point(111, 20)
        Me.TRadioAccion.MaxLength = 0
        Me.TRadioAccion.Name = "TRadioAccion"
        Me.TRadioAccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRadioAccion.Size = New System.Drawing.Size(51, 20)
        Me.TRadioAccion.TabIndex = 47
        Me.TRadioAccion.Text = "5"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(43, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Tag = "Members width"
        Me.Label5.Text = "Radio"
        '
        'fr_c
        '
        Me.fr_c.BackColor = System.Drawing.Color.Transparent
        Me.fr_c.Controls.Add(Me.Label11)
        Me.fr_c.Controls.Add(Me.Label10)
        Me.fr_c.Controls.Add(Me.TGrosorBarrasSel)
        Me.fr_c.Controls.Add(Me.TGrosorBarras)
        Me.fr_c.Controls.Add(Me._lp_7)
        Me.fr_c.Controls.Add(Me._lp_3)
        Me.fr_c.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fr_c.Location = New System.Drawing.Point(15, 67)
        Me.fr_c.Name = "fr_c"
        Me.fr_c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fr_c.Size = New System.Drawing.Size(197, 72)
        Me.fr_c.TabIndex = 64
        Me.fr_c.TabStop = False
        Me.fr_c.Text = "Grosor barras"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(164, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 71
        Me.Label11.Tag = "Members width"
        Me.Label11.Text = "px"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(164, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.TabIndex = 70
        Me.Label10.Tag = "Members width"
        Me.Label10.Text = "px"
        '
        'TGrosorBarrasSel
        '
        Me.TGrosorBarrasSel.AcceptsReturn = True
        Me.TGrosorBarrasSel.BackColor = System.Drawing.Color.White
        Me.TGrosorBarrasSel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGrosorBarrasSel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGrosorBarrasSel.Location = New System.Drawing.Point(111, 40)
        Me.TGrosorBarrasSel.MaxLength = 0
        Me.TGrosorBarrasSel.Name = "TGrosorBarrasSel"
        Me.TGrosorBarrasSel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGrosorBarrasSel.Size = New System.Drawing.Size(51, 20)
        Me.TGrosorBarrasSel.TabIndex = 68
        Me.TGrosorBarrasSel.Text = "1"
        '
        'TGrosorBarras
        '
        Me.TGrosorBarras.AcceptsReturn = True
        Me.TGrosorBarras.BackColor = System.Drawing.Color.White
        Me.TGrosorBarras.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGrosorBarras.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGrosorBarras.Location = New System.Drawing.Point(111, 19)
        Me.TGrosorBarras.MaxLength = 0
        Me.TGrosorBarras.Name = "TGrosorBarras"
        Me.TGrosorBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGrosorBarras.Size = New System.Drawing.Size(51, 20)
        Me.TGrosorBarras.TabIndex = 47
        Me.TGrosorBarras.Text = "1"
        '
        '_lp_7
        '
        Me._lp_7.AutoSize = True
        Me._lp_7.BackColor = System.Drawing.Color.Transparent
        Me._lp_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lp_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lp_7.Location = New System.Drawing.Point(43, 43)
        Me._lp_7.Name = "_lp_7"
        Me._lp_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lp_7.Size = New System.Drawing.Size(54, 13)
        Me._lp_7.TabIndex = 69
        Me._lp_7.Tag = "Members width"
        Me._lp_7.Text = "Selección"
        '
        '_lp_3
        '
        Me._lp_3.AutoSize = True
        Me._lp_3.BackColor = System.Drawing.Color.Transparent
        Me._lp_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lp_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lp_3.Location = New System.Drawing.Point(43, 22)
        Me._lp_3.Name = "_lp_3"
        Me._lp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lp_3.Size = New System.Drawing.Size(62, 13)
        Me._lp_3.TabIndex = 48
        Me._lp_3.Tag = "Members width"
        Me._lp_3.Text = "Por defecto"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = My.Resources.Resources.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(252, 12)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(79, 29)
        Me.BCancelar.TabIndex = 33
        Me.BCancelar.Tag = "Cancelar"
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'FDibujo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 488)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.BCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "FDibujo"
        Me.Text = "Opciones de dibujo"
        Me.GrColores.ResumeLayout(False)
        Me.GrColores.PerformLayout()
        Me.FrGlobal.ResumeLayout(False)
        Me.FrGlobal.PerformLayout()
        Me._ff_2.ResumeLayout(False)
        Me._ff_2.PerformLayout()
        Me.GrCargas.ResumeLayout(False)
        Me.GrCargas.PerformLayout()
        Me._ff_1.ResumeLayout(False)
        Me._ff_1.PerformLayout()
        Me._ff_0.ResumeLayout(False)
        Me._ff_0.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabVisualizar.ResumeLayout(False)
        Me.TabVarios.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrEscala.ResumeLayout(False)
        Me.GrEscala.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.fr_c.ResumeLayout(False)
        Me.fr_c.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents GrColores As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents LColorSeleccion As System.Windows.Forms.Label
    Public WithEvents FrGlobal As System.Windows.Forms.GroupBox
    Public WithEvents BPlanoTrabajo As System.Windows.Forms.Button
    Public WithEvents CoEjesGlobales As System.Windows.Forms.CheckBox
    Public WithEvents CoEjesRef As System.Windows.Forms.CheckBox
    Public WithEvents LPlanoTr As System.Windows.Forms.Label
    Public WithEvents _ff_2 As System.Windows.Forms.GroupBox
    Public WithEvents CoCargasSoloSel As System.Windows.Forms.CheckBox
    Public WithEvents TEscCargaP1 As System.Windows.Forms.TextBox
    Public WithEvents CoCargas As System.Windows.Forms.CheckBox
    Public WithEvents _ff_1 As System.Windows.Forms.GroupBox
    Public WithEvents CoExcRotulas As System.Windows.Forms.CheckBox
    Public WithEvents CoRotulas As System.Windows.Forms.CheckBox
    Public WithEvents CoOcultarBarrasF As System.Windows.Forms.CheckBox
    Public WithEvents CoBarrasNombre As System.Windows.Forms.CheckBox
    Public WithEvents CoAnchoT As System.Windows.Forms.CheckBox
    Public WithEvents CoSimbolo As System.Windows.Forms.CheckBox
    Public WithEvents CoEjesLocales As System.Windows.Forms.CheckBox
    Public WithEvents CoMaterial As System.Windows.Forms.CheckBox
    Public WithEvents ChSeccion As System.Windows.Forms.CheckBox
    Public WithEvents CoBarrasNumeracion As System.Windows.Forms.CheckBox
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents _ff_0 As System.Windows.Forms.GroupBox
    Public WithEvents CoApoyos As System.Windows.Forms.CheckBox
    Public WithEvents CoNudosNumeracion As System.Windows.Forms.CheckBox
    Public WithEvents CoNudos As System.Windows.Forms.CheckBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabVisualizar As System.Windows.Forms.TabPage
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents LColorFondo As System.Windows.Forms.Label
    Public WithEvents LColorApoyos As System.Windows.Forms.Label
    Public WithEvents LColorBarras As System.Windows.Forms.Label
    Public WithEvents LColorNudos As System.Windows.Forms.Label
    Public WithEvents CoBarras As System.Windows.Forms.CheckBox
    Public WithEvents LColorEjes As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LColorMalla As System.Windows.Forms.Label
    Friend WithEvents TabVarios As System.Windows.Forms.TabPage
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents TRadioAccion As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents fr_c As System.Windows.Forms.GroupBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TGrosorBarrasSel As System.Windows.Forms.TextBox
    Public WithEvents TGrosorBarras As System.Windows.Forms.TextBox
    Public WithEvents _lp_7 As System.Windows.Forms.Label
    Public WithEvents _lp_3 As System.Windows.Forms.Label
    Public WithEvents LColorEjesLocales As System.Windows.Forms.Label
    Public WithEvents LColorEjesGlobales As System.Windows.Forms.Label
    Public WithEvents LColorNumeracionNudos As System.Windows.Forms.Label
    Public WithEvents LColorNumeracionBarras As System.Windows.Forms.Label
    Friend WithEvents GrCargas As System.Windows.Forms.GroupBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents LColorCargasRepartidas As System.Windows.Forms.Label
    Public WithEvents LColorCargasPuntuales As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents LColorSimboloDiagrama As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents LColorCargasSuperficiales As System.Windows.Forms.Label
    Public WithEvents GrEscala As System.Windows.Forms.GroupBox
    Public WithEvents TEscalaTorsor As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TEscalaFlector As System.Windows.Forms.TextBox
    Public WithEvents TEscalaCortante As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents TEscalaAxil As System.Windows.Forms.TextBox
    Public WithEvents TEscalaDeformada As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents TEscalaTension As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents TEscCargaS2 As System.Windows.Forms.TextBox
    Public WithEvents TEscCargaS1 As System.Windows.Forms.TextBox
    Public WithEvents TEscCargaR2 As System.Windows.Forms.TextBox
    Public WithEvents TEscCargaR1 As System.Windows.Forms.TextBox
    Public WithEvents TEscCargaP2 As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents ChSeccionDibujo As System.Windows.Forms.CheckBox
    Public WithEvents CoZapatas As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents LRadioRotulas As System.Windows.Forms.Label
    Public WithEvents TRadioRotulas As System.Windows.Forms.TextBox
    Friend WithEvents RaRotulasCoeficiente As System.Windows.Forms.RadioButton
    Public WithEvents TCoeficienteRotulas As System.Windows.Forms.TextBox
    Friend WithEvents RaRotulasFijo As System.Windows.Forms.RadioButton
    Public WithEvents ChZapatasPorTipos As System.Windows.Forms.CheckBox
    Public WithEvents BCancelar As System.Windows.Forms.Button
End Class
