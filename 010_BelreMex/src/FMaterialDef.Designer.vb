<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMaterialDef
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMaterialDef))
        Me.BCancelar = New System.Windows.Forms.Button()
        Me._fr_1 = New System.Windows.Forms.GroupBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.LColor = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TRo_kgm3 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TG_Nmm2 = New System.Windows.Forms.TextBox()
        Me.TE_Nmm2 = New System.Windows.Forms.TextBox()
        Me.l_e = New System.Windows.Forms.Label()
        Me.l_alfa = New System.Windows.Forms.Label()
        Me.l_mu = New System.Windows.Forms.Label()
        Me.l_ro = New System.Windows.Forms.Label()
        Me.ChGNulo = New System.Windows.Forms.CheckBox()
        Me.L_G = New System.Windows.Forms.Label()
        Me.TG = New System.Windows.Forms.TextBox()
        Me.TE = New System.Windows.Forms.TextBox()
        Me.TRo = New System.Windows.Forms.TextBox()
        Me.TMu = New System.Windows.Forms.TextBox()
        Me.TTerm = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LEUds = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LGUds = New System.Windows.Forms.Label()
        Me.LRoUds = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GrDeformacionCompresion = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TDefLimiteElasticoC = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TDefRoturaCompresion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrResistencia = New System.Windows.Forms.GroupBox()
        Me.TFT_Nmm2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TFC_Nmm2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TResTraccionMinoradaAcc = New System.Windows.Forms.TextBox()
        Me.TResCompresionMinoradaAcc = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TCoeficienteMinoracionAcc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TResTraccionMinorada = New System.Windows.Forms.TextBox()
        Me.TResistenciaTraccion = New System.Windows.Forms.TextBox()
        Me.ChCompresion = New System.Windows.Forms.CheckBox()
        Me.LFtuds = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TResCompresionMinorada = New System.Windows.Forms.TextBox()
        Me.TCoeficienteMinoracion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LFcuds = New System.Windows.Forms.Label()
        Me.TResistenciaCompresion = New System.Windows.Forms.TextBox()
        Me.ChTC = New System.Windows.Forms.CheckBox()
        Me.ChTraccion = New System.Windows.Forms.CheckBox()
        Me.LUds = New System.Windows.Forms.Label()
        Me.GrDeformacionTraccion = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TDefLimiteElasticoT = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TDefRoturaTraccion = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me._fr_1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GrDeformacionCompresion.SuspendLayout()
        Me.GrResistencia.SuspendLayout()
        Me.GrDeformacionTraccion.SuspendLayout()
        Me.SuspendLayout()
        '
        'BCancelar
        '
        resources.ApplyResources(Me.BCancelar, "BCancelar")
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Tag = "Cancel"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        '_fr_1
        '
        resources.ApplyResources(Me._fr_1, "_fr_1")
        Me._fr_1.BackColor = System.Drawing.SystemColors.Control
        Me._fr_1.Controls.Add(Me.TId)
        Me._fr_1.Controls.Add(Me.Label22)
        Me._fr_1.Controls.Add(Me.Label18)
        Me._fr_1.Controls.Add(Me.TNombre)
        Me._fr_1.Controls.Add(Me.LColor)
        Me._fr_1.Controls.Add(Me.TabC)
        Me._fr_1.Controls.Add(Me.Label1)
        Me._fr_1.Name = "_fr_1"
        Me._fr_1.TabStop = False
        Me._fr_1.Tag = "Material properties"
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.Color.White
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TId, "TId")
        Me.TId.Name = "TId"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Name = "Label22"
        Me.Label22.Tag = "Name"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Name = "Label18"
        Me.Label18.Tag = "Name"
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.BackColor = System.Drawing.Color.White
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TNombre, "TNombre")
        Me.TNombre.Name = "TNombre"
        '
        'LColor
        '
        Me.LColor.BackColor = System.Drawing.SystemColors.Control
        Me.LColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColor.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LColor, "LColor")
        Me.LColor.Name = "LColor"
        Me.LColor.Tag = "Name"
        '
        'TabC
        '
        resources.ApplyResources(Me.TabC, "TabC")
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.TRo_kgm3)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.TG_Nmm2)
        Me.GroupBox1.Controls.Add(Me.TE_Nmm2)
        Me.GroupBox1.Controls.Add(Me.l_e)
        Me.GroupBox1.Controls.Add(Me.l_alfa)
        Me.GroupBox1.Controls.Add(Me.l_mu)
        Me.GroupBox1.Controls.Add(Me.l_ro)
        Me.GroupBox1.Controls.Add(Me.ChGNulo)
        Me.GroupBox1.Controls.Add(Me.L_G)
        Me.GroupBox1.Controls.Add(Me.TG)
        Me.GroupBox1.Controls.Add(Me.TE)
        Me.GroupBox1.Controls.Add(Me.TRo)
        Me.GroupBox1.Controls.Add(Me.TMu)
        Me.GroupBox1.Controls.Add(Me.TTerm)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.LEUds)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.LGUds)
        Me.GroupBox1.Controls.Add(Me.LRoUds)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TRo_kgm3
        '
        Me.TRo_kgm3.AcceptsReturn = True
        Me.TRo_kgm3.BackColor = System.Drawing.Color.White
        Me.TRo_kgm3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRo_kgm3.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TRo_kgm3, "TRo_kgm3")
        Me.TRo_kgm3.Name = "TRo_kgm3"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Name = "Label21"
        '
        'TG_Nmm2
        '
        Me.TG_Nmm2.AcceptsReturn = True
        Me.TG_Nmm2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TG_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TG_Nmm2, "TG_Nmm2")
        Me.TG_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TG_Nmm2.Name = "TG_Nmm2"
        '
        'TE_Nmm2
        '
        Me.TE_Nmm2.AcceptsReturn = True
        Me.TE_Nmm2.BackColor = System.Drawing.Color.White
        Me.TE_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TE_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TE_Nmm2, "TE_Nmm2")
        Me.TE_Nmm2.Name = "TE_Nmm2"
        '
        'l_e
        '
        resources.ApplyResources(Me.l_e, "l_e")
        Me.l_e.BackColor = System.Drawing.Color.Transparent
        Me.l_e.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_e.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_e.Name = "l_e"
        '
        'l_alfa
        '
        resources.ApplyResources(Me.l_alfa, "l_alfa")
        Me.l_alfa.BackColor = System.Drawing.Color.Transparent
        Me.l_alfa.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alfa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_alfa.Name = "l_alfa"
        Me.l_alfa.Tag = "Thermic coef."
        '
        'l_mu
        '
        resources.ApplyResources(Me.l_mu, "l_mu")
        Me.l_mu.BackColor = System.Drawing.Color.Transparent
        Me.l_mu.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_mu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_mu.Name = "l_mu"
        '
        'l_ro
        '
        resources.ApplyResources(Me.l_ro, "l_ro")
        Me.l_ro.BackColor = System.Drawing.Color.Transparent
        Me.l_ro.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_ro.Name = "l_ro"
        '
        'ChGNulo
        '
        resources.ApplyResources(Me.ChGNulo, "ChGNulo")
        Me.ChGNulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChGNulo.Name = "ChGNulo"
        Me.ChGNulo.UseVisualStyleBackColor = True
        '
        'L_G
        '
        resources.ApplyResources(Me.L_G, "L_G")
        Me.L_G.BackColor = System.Drawing.Color.Transparent
        Me.L_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_G.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_G.Name = "L_G"
        Me.L_G.Tag = "Thermic coef."
        '
        'TG
        '
        Me.TG.AcceptsReturn = True
        Me.TG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TG.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TG, "TG")
        Me.TG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TG.Name = "TG"
        '
        'TE
        '
        Me.TE.AcceptsReturn = True
        Me.TE.BackColor = System.Drawing.Color.White
        Me.TE.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TE, "TE")
        Me.TE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TE.Name = "TE"
        '
        'TRo
        '
        Me.TRo.AcceptsReturn = True
        Me.TRo.BackColor = System.Drawing.Color.White
        Me.TRo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TRo, "TRo")
        Me.TRo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRo.Name = "TRo"
        '
        'TMu
        '
        Me.TMu.AcceptsReturn = True
        Me.TMu.BackColor = System.Drawing.Color.White
        Me.TMu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMu.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TMu, "TMu")
        Me.TMu.Name = "TMu"
        '
        'TTerm
        '
        Me.TTerm.AcceptsReturn = True
        Me.TTerm.BackColor = System.Drawing.Color.White
        Me.TTerm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTerm.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TTerm, "TTerm")
        Me.TTerm.Name = "TTerm"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Name = "Label19"
        '
        'LEUds
        '
        resources.ApplyResources(Me.LEUds, "LEUds")
        Me.LEUds.BackColor = System.Drawing.Color.Transparent
        Me.LEUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEUds.Name = "LEUds"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Name = "Label20"
        '
        'LGUds
        '
        resources.ApplyResources(Me.LGUds, "LGUds")
        Me.LGUds.BackColor = System.Drawing.Color.Transparent
        Me.LGUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGUds.Name = "LGUds"
        '
        'LRoUds
        '
        resources.ApplyResources(Me.LRoUds, "LRoUds")
        Me.LRoUds.BackColor = System.Drawing.Color.Transparent
        Me.LRoUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRoUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRoUds.Name = "LRoUds"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GrDeformacionCompresion)
        Me.TabPage2.Controls.Add(Me.GrResistencia)
        Me.TabPage2.Controls.Add(Me.GrDeformacionTraccion)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GrDeformacionCompresion
        '
        resources.ApplyResources(Me.GrDeformacionCompresion, "GrDeformacionCompresion")
        Me.GrDeformacionCompresion.Controls.Add(Me.Label12)
        Me.GrDeformacionCompresion.Controls.Add(Me.Label13)
        Me.GrDeformacionCompresion.Controls.Add(Me.TDefLimiteElasticoC)
        Me.GrDeformacionCompresion.Controls.Add(Me.Label14)
        Me.GrDeformacionCompresion.Controls.Add(Me.TDefRoturaCompresion)
        Me.GrDeformacionCompresion.Controls.Add(Me.Label9)
        Me.GrDeformacionCompresion.Name = "GrDeformacionCompresion"
        Me.GrDeformacionCompresion.TabStop = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Name = "Label13"
        '
        'TDefLimiteElasticoC
        '
        Me.TDefLimiteElasticoC.AcceptsReturn = True
        Me.TDefLimiteElasticoC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TDefLimiteElasticoC.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TDefLimiteElasticoC, "TDefLimiteElasticoC")
        Me.TDefLimiteElasticoC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDefLimiteElasticoC.Name = "TDefLimiteElasticoC"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Name = "Label14"
        Me.Label14.Tag = ""
        '
        'TDefRoturaCompresion
        '
        Me.TDefRoturaCompresion.AcceptsReturn = True
        Me.TDefRoturaCompresion.BackColor = System.Drawing.Color.White
        Me.TDefRoturaCompresion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDefRoturaCompresion.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TDefRoturaCompresion, "TDefRoturaCompresion")
        Me.TDefRoturaCompresion.Name = "TDefRoturaCompresion"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        Me.Label9.Tag = ""
        '
        'GrResistencia
        '
        resources.ApplyResources(Me.GrResistencia, "GrResistencia")
        Me.GrResistencia.Controls.Add(Me.TFT_Nmm2)
        Me.GrResistencia.Controls.Add(Me.Label23)
        Me.GrResistencia.Controls.Add(Me.TFC_Nmm2)
        Me.GrResistencia.Controls.Add(Me.Label17)
        Me.GrResistencia.Controls.Add(Me.TResTraccionMinoradaAcc)
        Me.GrResistencia.Controls.Add(Me.TResCompresionMinoradaAcc)
        Me.GrResistencia.Controls.Add(Me.Label16)
        Me.GrResistencia.Controls.Add(Me.Label5)
        Me.GrResistencia.Controls.Add(Me.TCoeficienteMinoracionAcc)
        Me.GrResistencia.Controls.Add(Me.Label4)
        Me.GrResistencia.Controls.Add(Me.TResTraccionMinorada)
        Me.GrResistencia.Controls.Add(Me.TResistenciaTraccion)
        Me.GrResistencia.Controls.Add(Me.ChCompresion)
        Me.GrResistencia.Controls.Add(Me.LFtuds)
        Me.GrResistencia.Controls.Add(Me.Label15)
        Me.GrResistencia.Controls.Add(Me.Label6)
        Me.GrResistencia.Controls.Add(Me.TResCompresionMinorada)
        Me.GrResistencia.Controls.Add(Me.TCoeficienteMinoracion)
        Me.GrResistencia.Controls.Add(Me.Label2)
        Me.GrResistencia.Controls.Add(Me.LFcuds)
        Me.GrResistencia.Controls.Add(Me.TResistenciaCompresion)
        Me.GrResistencia.Controls.Add(Me.ChTC)
        Me.GrResistencia.Controls.Add(Me.ChTraccion)
        Me.GrResistencia.Controls.Add(Me.LUds)
        Me.GrResistencia.Name = "GrResistencia"
        Me.GrResistencia.TabStop = False
        '
        'TFT_Nmm2
        '
        Me.TFT_Nmm2.AcceptsReturn = True
        Me.TFT_Nmm2.BackColor = System.Drawing.Color.White
        Me.TFT_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFT_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TFT_Nmm2, "TFT_Nmm2")
        Me.TFT_Nmm2.Name = "TFT_Nmm2"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Name = "Label23"
        Me.Label23.Tag = ""
        '
        'TFC_Nmm2
        '
        Me.TFC_Nmm2.AcceptsReturn = True
        Me.TFC_Nmm2.BackColor = System.Drawing.Color.White
        Me.TFC_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFC_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TFC_Nmm2, "TFC_Nmm2")
        Me.TFC_Nmm2.Name = "TFC_Nmm2"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Name = "Label17"
        Me.Label17.Tag = ""
        '
        'TResTraccionMinoradaAcc
        '
        Me.TResTraccionMinoradaAcc.AcceptsReturn = True
        Me.TResTraccionMinoradaAcc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TResTraccionMinoradaAcc.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TResTraccionMinoradaAcc, "TResTraccionMinoradaAcc")
        Me.TResTraccionMinoradaAcc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TResTraccionMinoradaAcc.Name = "TResTraccionMinoradaAcc"
        '
        'TResCompresionMinoradaAcc
        '
        Me.TResCompresionMinoradaAcc.AcceptsReturn = True
        Me.TResCompresionMinoradaAcc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TResCompresionMinoradaAcc.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TResCompresionMinoradaAcc, "TResCompresionMinoradaAcc")
        Me.TResCompresionMinoradaAcc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TResCompresionMinoradaAcc.Name = "TResCompresionMinoradaAcc"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Name = "Label16"
        Me.Label16.Tag = ""
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        '
        'TCoeficienteMinoracionAcc
        '
        Me.TCoeficienteMinoracionAcc.AcceptsReturn = True
        Me.TCoeficienteMinoracionAcc.BackColor = System.Drawing.Color.White
        Me.TCoeficienteMinoracionAcc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCoeficienteMinoracionAcc.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TCoeficienteMinoracionAcc, "TCoeficienteMinoracionAcc")
        Me.TCoeficienteMinoracionAcc.Name = "TCoeficienteMinoracionAcc"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        Me.Label4.Tag = ""
        '
        'TResTraccionMinorada
        '
        Me.TResTraccionMinorada.AcceptsReturn = True
        Me.TResTraccionMinorada.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TResTraccionMinorada.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TResTraccionMinorada, "TResTraccionMinorada")
        Me.TResTraccionMinorada.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TResTraccionMinorada.Name = "TResTraccionMinorada"
        '
        'TResistenciaTraccion
        '
        Me.TResistenciaTraccion.AcceptsReturn = True
        Me.TResistenciaTraccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TResistenciaTraccion.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TResistenciaTraccion, "TResistenciaTraccion")
        Me.TResistenciaTraccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TResistenciaTraccion.Name = "TResistenciaTraccion"
        '
        'ChCompresion
        '
        resources.ApplyResources(Me.ChCompresion, "ChCompresion")
        Me.ChCompresion.Checked = True
        Me.ChCompresion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCompresion.Name = "ChCompresion"
        Me.ChCompresion.UseVisualStyleBackColor = True
        '
        'LFtuds
        '
        resources.ApplyResources(Me.LFtuds, "LFtuds")
        Me.LFtuds.BackColor = System.Drawing.Color.Transparent
        Me.LFtuds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFtuds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFtuds.Name = "LFtuds"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Name = "Label15"
        Me.Label15.Tag = ""
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        Me.Label6.Tag = ""
        '
        'TResCompresionMinorada
        '
        Me.TResCompresionMinorada.AcceptsReturn = True
        Me.TResCompresionMinorada.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TResCompresionMinorada.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TResCompresionMinorada, "TResCompresionMinorada")
        Me.TResCompresionMinorada.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TResCompresionMinorada.Name = "TResCompresionMinorada"
        '
        'TCoeficienteMinoracion
        '
        Me.TCoeficienteMinoracion.AcceptsReturn = True
        Me.TCoeficienteMinoracion.BackColor = System.Drawing.Color.White
        Me.TCoeficienteMinoracion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCoeficienteMinoracion.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TCoeficienteMinoracion, "TCoeficienteMinoracion")
        Me.TCoeficienteMinoracion.Name = "TCoeficienteMinoracion"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        Me.Label2.Tag = ""
        '
        'LFcuds
        '
        resources.ApplyResources(Me.LFcuds, "LFcuds")
        Me.LFcuds.BackColor = System.Drawing.Color.Transparent
        Me.LFcuds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFcuds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFcuds.Name = "LFcuds"
        '
        'TResistenciaCompresion
        '
        Me.TResistenciaCompresion.AcceptsReturn = True
        Me.TResistenciaCompresion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TResistenciaCompresion.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TResistenciaCompresion, "TResistenciaCompresion")
        Me.TResistenciaCompresion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TResistenciaCompresion.Name = "TResistenciaCompresion"
        '
        'ChTC
        '
        resources.ApplyResources(Me.ChTC, "ChTC")
        Me.ChTC.Checked = True
        Me.ChTC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChTC.Name = "ChTC"
        Me.ChTC.UseVisualStyleBackColor = True
        '
        'ChTraccion
        '
        resources.ApplyResources(Me.ChTraccion, "ChTraccion")
        Me.ChTraccion.Checked = True
        Me.ChTraccion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChTraccion.Name = "ChTraccion"
        Me.ChTraccion.UseVisualStyleBackColor = True
        '
        'LUds
        '
        resources.ApplyResources(Me.LUds, "LUds")
        Me.LUds.BackColor = System.Drawing.Color.Transparent
        Me.LUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUds.Name = "LUds"
        '
        'GrDeformacionTraccion
        '
        resources.ApplyResources(Me.GrDeformacionTraccion, "GrDeformacionTraccion")
        Me.GrDeformacionTraccion.Controls.Add(Me.Label7)
        Me.GrDeformacionTraccion.Controls.Add(Me.Label8)
        Me.GrDeformacionTraccion.Controls.Add(Me.TDefLimiteElasticoT)
        Me.GrDeformacionTraccion.Controls.Add(Me.Label10)
        Me.GrDeformacionTraccion.Controls.Add(Me.TDefRoturaTraccion)
        Me.GrDeformacionTraccion.Controls.Add(Me.Label11)
        Me.GrDeformacionTraccion.Name = "GrDeformacionTraccion"
        Me.GrDeformacionTraccion.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        Me.Label8.Tag = ""
        '
        'TDefLimiteElasticoT
        '
        Me.TDefLimiteElasticoT.AcceptsReturn = True
        Me.TDefLimiteElasticoT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TDefLimiteElasticoT.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TDefLimiteElasticoT, "TDefLimiteElasticoT")
        Me.TDefLimiteElasticoT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDefLimiteElasticoT.Name = "TDefLimiteElasticoT"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Name = "Label10"
        '
        'TDefRoturaTraccion
        '
        Me.TDefRoturaTraccion.AcceptsReturn = True
        Me.TDefRoturaTraccion.BackColor = System.Drawing.Color.White
        Me.TDefRoturaTraccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDefRoturaTraccion.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TDefRoturaTraccion, "TDefRoturaTraccion")
        Me.TDefRoturaTraccion.Name = "TDefRoturaTraccion"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Name = "Label11"
        Me.Label11.Tag = ""
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = "Name"
        '
        'BAceptar
        '
        resources.ApplyResources(Me.BAceptar, "BAceptar")
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Tag = "(F3) OK"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FMaterialDef
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me._fr_1)
        Me.Controls.Add(Me.BAceptar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FMaterialDef"
        Me._fr_1.ResumeLayout(False)
        Me._fr_1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GrDeformacionCompresion.ResumeLayout(False)
        Me.GrDeformacionCompresion.PerformLayout()
        Me.GrResistencia.ResumeLayout(False)
        Me.GrResistencia.PerformLayout()
        Me.GrDeformacionTraccion.ResumeLayout(False)
        Me.GrDeformacionTraccion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents _fr_1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents TNombre As System.Windows.Forms.TextBox
    Public WithEvents l_e As System.Windows.Forms.Label
    Public WithEvents LGUds As System.Windows.Forms.Label
    Public WithEvents l_alfa As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents l_mu As System.Windows.Forms.Label
    Public WithEvents LRoUds As System.Windows.Forms.Label
    Public WithEvents l_ro As System.Windows.Forms.Label
    Public WithEvents LEUds As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChGNulo As System.Windows.Forms.CheckBox
    Public WithEvents L_G As System.Windows.Forms.Label
    Public WithEvents TG As System.Windows.Forms.TextBox
    Public WithEvents TE As System.Windows.Forms.TextBox
    Public WithEvents TRo As System.Windows.Forms.TextBox
    Public WithEvents TMu As System.Windows.Forms.TextBox
    Public WithEvents TTerm As System.Windows.Forms.TextBox
    Friend WithEvents GrResistencia As System.Windows.Forms.GroupBox
    Public WithEvents TResTraccionMinorada As System.Windows.Forms.TextBox
    Public WithEvents TResistenciaTraccion As System.Windows.Forms.TextBox
    Friend WithEvents ChTC As System.Windows.Forms.CheckBox
    Friend WithEvents ChTraccion As System.Windows.Forms.CheckBox
    Friend WithEvents ChCompresion As System.Windows.Forms.CheckBox
    Public WithEvents LFtuds As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TResCompresionMinorada As System.Windows.Forms.TextBox
    Public WithEvents TCoeficienteMinoracion As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents LFcuds As System.Windows.Forms.Label
    Public WithEvents TResistenciaCompresion As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GrDeformacionCompresion As System.Windows.Forms.GroupBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents TDefLimiteElasticoC As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TDefRoturaCompresion As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GrDeformacionTraccion As System.Windows.Forms.GroupBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TDefLimiteElasticoT As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TDefRoturaTraccion As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents LColor As System.Windows.Forms.Label
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TCoeficienteMinoracionAcc As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents TResTraccionMinoradaAcc As System.Windows.Forms.TextBox
    Public WithEvents TResCompresionMinoradaAcc As System.Windows.Forms.TextBox
    Public WithEvents TE_Nmm2 As Windows.Forms.TextBox
    Public WithEvents Label19 As Windows.Forms.Label
    Public WithEvents TG_Nmm2 As Windows.Forms.TextBox
    Public WithEvents Label20 As Windows.Forms.Label
    Public WithEvents TRo_kgm3 As Windows.Forms.TextBox
    Public WithEvents Label21 As Windows.Forms.Label
    Public WithEvents TFT_Nmm2 As Windows.Forms.TextBox
    Public WithEvents Label23 As Windows.Forms.Label
    Public WithEvents TFC_Nmm2 As Windows.Forms.TextBox
    Public WithEvents LUds As Windows.Forms.Label
    Public WithEvents TId As Windows.Forms.TextBox
    Public WithEvents Label22 As Windows.Forms.Label
End Class
