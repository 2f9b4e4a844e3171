<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMateriales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMateriales))
        Me.TS_Editar = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Unidades = New System.Windows.Forms.ToolStripButton()
        Me.CoUd = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripSplitButton()
        Me.NuevoHAMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoHPMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoHormigonMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoAceroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoArmaduraPasivaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoArmaduraActivaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoOtroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuevoHormigonArmadoACIMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoHpAciMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoHormigonACIMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Importar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Exportar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Calculadora = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Ayuda = New System.Windows.Forms.ToolStripSplitButton()
        Me.AyudaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.LicenciaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColNumero = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColId = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColE = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColRo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColMu = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColTerm = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColG = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColFC = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColFT = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TS_Seleccionar = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TS_Editar.SuspendLayout()
        Me.TS_Seleccionar.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS_Editar
        '
        Me.TS_Editar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator3, Me.TSB_Unidades, Me.CoUd, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator1, Me.TSB_Importar, Me.TSB_Exportar, Me.ToolStripSeparator4, Me.TSB_Calculadora, Me.ToolStripSeparator6, Me.TSB_Ayuda, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        resources.ApplyResources(Me.TS_Editar, "TS_Editar")
        Me.TS_Editar.Name = "TS_Editar"
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_RehacerLista.Image = Global.BelreMex.My.Resources.Resources.RehacerLista_16
        resources.ApplyResources(Me.TSB_RehacerLista, "TSB_RehacerLista")
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = Global.BelreMex.My.Resources.Resources.CopyHS
        resources.ApplyResources(Me.TSB_Copiar, "TSB_Copiar")
        Me.TSB_Copiar.Name = "TSB_Copiar"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = Global.BelreMex.My.Resources.Resources.PrintHS
        resources.ApplyResources(Me.TSB_Imprimir, "TSB_Imprimir")
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'TSB_Unidades
        '
        Me.TSB_Unidades.Image = Global.BelreMex.My.Resources.Resources.RulerHS
        resources.ApplyResources(Me.TSB_Unidades, "TSB_Unidades")
        Me.TSB_Unidades.Name = "TSB_Unidades"
        '
        'CoUd
        '
        Me.CoUd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUd.Name = "CoUd"
        resources.ApplyResources(Me.CoUd, "CoUd")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoHAMenuItem, Me.NuevoHPMenuItem, Me.NuevoHormigonMenuItem, Me.NuevoAceroMenuItem, Me.NuevoArmaduraPasivaMenuItem, Me.NuevoArmaduraActivaMenuItem, Me.NuevoOtroMenuItem, Me.ToolStripSeparator8, Me.NuevoHormigonArmadoACIMenuItem, Me.NuevoHpAciMenuItem, Me.NuevoHormigonACIMenuItem})
        Me.TSB_Nuevo.Image = Global.BelreMex.My.Resources.Resources.NewDocumentHS
        resources.ApplyResources(Me.TSB_Nuevo, "TSB_Nuevo")
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        '
        'NuevoHAMenuItem
        '
        Me.NuevoHAMenuItem.Name = "NuevoHAMenuItem"
        resources.ApplyResources(Me.NuevoHAMenuItem, "NuevoHAMenuItem")
        '
        'NuevoHPMenuItem
        '
        Me.NuevoHPMenuItem.Name = "NuevoHPMenuItem"
        resources.ApplyResources(Me.NuevoHPMenuItem, "NuevoHPMenuItem")
        '
        'NuevoHormigonMenuItem
        '
        Me.NuevoHormigonMenuItem.Name = "NuevoHormigonMenuItem"
        resources.ApplyResources(Me.NuevoHormigonMenuItem, "NuevoHormigonMenuItem")
        '
        'NuevoAceroMenuItem
        '
        Me.NuevoAceroMenuItem.Name = "NuevoAceroMenuItem"
        resources.ApplyResources(Me.NuevoAceroMenuItem, "NuevoAceroMenuItem")
        '
        'NuevoArmaduraPasivaMenuItem
        '
        Me.NuevoArmaduraPasivaMenuItem.Name = "NuevoArmaduraPasivaMenuItem"
        resources.ApplyResources(Me.NuevoArmaduraPasivaMenuItem, "NuevoArmaduraPasivaMenuItem")
        '
        'NuevoArmaduraActivaMenuItem
        '
        Me.NuevoArmaduraActivaMenuItem.Name = "NuevoArmaduraActivaMenuItem"
        resources.ApplyResources(Me.NuevoArmaduraActivaMenuItem, "NuevoArmaduraActivaMenuItem")
        '
        'NuevoOtroMenuItem
        '
        Me.NuevoOtroMenuItem.Name = "NuevoOtroMenuItem"
        resources.ApplyResources(Me.NuevoOtroMenuItem, "NuevoOtroMenuItem")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'NuevoHormigonArmadoACIMenuItem
        '
        Me.NuevoHormigonArmadoACIMenuItem.Name = "NuevoHormigonArmadoACIMenuItem"
        resources.ApplyResources(Me.NuevoHormigonArmadoACIMenuItem, "NuevoHormigonArmadoACIMenuItem")
        '
        'NuevoHpAciMenuItem
        '
        Me.NuevoHpAciMenuItem.Name = "NuevoHpAciMenuItem"
        resources.ApplyResources(Me.NuevoHpAciMenuItem, "NuevoHpAciMenuItem")
        '
        'NuevoHormigonACIMenuItem
        '
        Me.NuevoHormigonACIMenuItem.Name = "NuevoHormigonACIMenuItem"
        resources.ApplyResources(Me.NuevoHormigonACIMenuItem, "NuevoHormigonACIMenuItem")
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = Global.BelreMex.My.Resources.Resources.openHS
        resources.ApplyResources(Me.TSB_Editar, "TSB_Editar")
        Me.TSB_Editar.Name = "TSB_Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = Global.BelreMex.My.Resources.Resources.DeleteHS
        resources.ApplyResources(Me.TSB_Borrar, "TSB_Borrar")
        Me.TSB_Borrar.Name = "TSB_Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'TSB_Importar
        '
        Me.TSB_Importar.Image = Global.BelreMex.My.Resources.Resources.Entrar_16
        resources.ApplyResources(Me.TSB_Importar, "TSB_Importar")
        Me.TSB_Importar.Name = "TSB_Importar"
        '
        'TSB_Exportar
        '
        Me.TSB_Exportar.Image = Global.BelreMex.My.Resources.Resources.Salir_16
        resources.ApplyResources(Me.TSB_Exportar, "TSB_Exportar")
        Me.TSB_Exportar.Name = "TSB_Exportar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'TSB_Calculadora
        '
        Me.TSB_Calculadora.Image = Global.BelreMex.My.Resources.Resources.CalculatorHS
        resources.ApplyResources(Me.TSB_Calculadora, "TSB_Calculadora")
        Me.TSB_Calculadora.Name = "TSB_Calculadora"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'TSB_Ayuda
        '
        Me.TSB_Ayuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Ayuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaMenuItem, Me.ToolStripSeparator7, Me.LicenciaMenuItem, Me.AcercaDeMenuItem})
        resources.ApplyResources(Me.TSB_Ayuda, "TSB_Ayuda")
        Me.TSB_Ayuda.Name = "TSB_Ayuda"
        '
        'AyudaMenuItem
        '
        Me.AyudaMenuItem.Name = "AyudaMenuItem"
        resources.ApplyResources(Me.AyudaMenuItem, "AyudaMenuItem")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'LicenciaMenuItem
        '
        Me.LicenciaMenuItem.Name = "LicenciaMenuItem"
        resources.ApplyResources(Me.LicenciaMenuItem, "LicenciaMenuItem")
        '
        'AcercaDeMenuItem
        '
        Me.AcercaDeMenuItem.Name = "AcercaDeMenuItem"
        resources.ApplyResources(Me.AcercaDeMenuItem, "AcercaDeMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = Global.BelreMex.My.Resources.Resources.Cerrar16
        resources.ApplyResources(Me.TSB_Cerrar, "TSB_Cerrar")
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        '
        'LV
        '
        Me.LV.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColNumero, Me.ColId, Me.ColNombre, Me.ColE, Me.ColRo, Me.ColMu, Me.ColTerm, Me.ColG, Me.ColTipo, Me.ColFC, Me.ColFT})
        resources.ApplyResources(Me.LV, "LV")
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.Name = "LV"
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColNumero
        '
        resources.ApplyResources(Me.ColNumero, "ColNumero")
        '
        'ColId
        '
        resources.ApplyResources(Me.ColId, "ColId")
        '
        'ColNombre
        '
        resources.ApplyResources(Me.ColNombre, "ColNombre")
        '
        'ColE
        '
        resources.ApplyResources(Me.ColE, "ColE")
        '
        'ColRo
        '
        resources.ApplyResources(Me.ColRo, "ColRo")
        '
        'ColMu
        '
        resources.ApplyResources(Me.ColMu, "ColMu")
        '
        'ColTerm
        '
        resources.ApplyResources(Me.ColTerm, "ColTerm")
        '
        'ColG
        '
        resources.ApplyResources(Me.ColG, "ColG")
        '
        'ColTipo
        '
        resources.ApplyResources(Me.ColTipo, "ColTipo")
        '
        'ColFC
        '
        resources.ApplyResources(Me.ColFC, "ColFC")
        '
        'ColFT
        '
        resources.ApplyResources(Me.ColFT, "ColFT")
        '
        'TS_Seleccionar
        '
        Me.TS_Seleccionar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        resources.ApplyResources(Me.TS_Seleccionar, "TS_Seleccionar")
        Me.TS_Seleccionar.Name = "TS_Seleccionar"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = Global.BelreMex.My.Resources.Resources.Aceptar_16
        resources.ApplyResources(Me.TSB_Aceptar, "TSB_Aceptar")
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.BelreMex.My.Resources.Resources.Cancelar
        resources.ApplyResources(Me.TSB_Cancelar, "TSB_Cancelar")
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        '
        'FMateriales
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.TS_Seleccionar)
        Me.Controls.Add(Me.TS_Editar)
        Me.MinimizeBox = False
        Me.Name = "FMateriales"
        Me.TS_Editar.ResumeLayout(False)
        Me.TS_Editar.PerformLayout()
        Me.TS_Seleccionar.ResumeLayout(False)
        Me.TS_Seleccionar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TS_Editar As ToolStrip
    Friend WithEvents TSB_Editar As ToolStripButton
    Friend WithEvents TSB_Borrar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_Calculadora As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Public WithEvents LV As ListView
    Public WithEvents ColNumero As ColumnHeader
    Public WithEvents ColNombre As ColumnHeader
    Public WithEvents ColE As ColumnHeader
    Public WithEvents ColRo As ColumnHeader
    Public WithEvents ColMu As ColumnHeader
    Public WithEvents ColTerm As ColumnHeader
    Public WithEvents ColG As ColumnHeader
    Friend WithEvents TSB_RehacerLista As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSB_Importar As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TSB_Exportar As ToolStripButton
    Friend WithEvents ColTipo As ColumnHeader
    Friend WithEvents TS_Seleccionar As ToolStrip
    Friend WithEvents TSB_Aceptar As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents TSB_Copiar As ToolStripButton
    Friend WithEvents TSB_Imprimir As ToolStripButton
    Friend WithEvents TSB_Unidades As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ColFC As ColumnHeader
    Friend WithEvents ColFT As ColumnHeader
    Friend WithEvents TSB_Nuevo As ToolStripSplitButton
    Friend WithEvents NuevoHormigonMenuItem As ToolStripMenuItem
    Friend WithEvents NuevoHAMenuItem As ToolStripMenuItem
    Friend WithEvents NuevoAceroMenuItem As ToolStripMenuItem
    Friend WithEvents NuevoArmaduraPasivaMenuItem As ToolStripMenuItem
    Friend WithEvents NuevoArmaduraActivaMenuItem As ToolStripMenuItem
    Friend WithEvents NuevoOtroMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents TSB_Ayuda As ToolStripSplitButton
    Friend WithEvents AyudaMenuItem As ToolStripMenuItem
    Friend WithEvents LicenciaMenuItem As ToolStripMenuItem
    Friend WithEvents AcercaDeMenuItem As ToolStripMenuItem
    Friend WithEvents CoUd As ToolStripComboBox
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents NuevoHormigonArmadoACIMenuItem As ToolStripMenuItem
    Friend WithEvents NuevoHormigonACIMenuItem As ToolStripMenuItem
    Friend WithEvents ColId As ColumnHeader
    Friend WithEvents NuevoHPMenuItem As ToolStripMenuItem
    Friend WithEvents NuevoHpAciMenuItem As ToolStripMenuItem
End Class
