<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPdfCombinar
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.PanelDocOriginal = New DevExpress.XtraEditors.PanelControl()
        Me.TNPaginasOri = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TDocOri = New DevExpress.XtraEditors.TextEdit()
        Me.LDocOri = New DevExpress.XtraEditors.LabelControl()
        Me.PanelDocInsertar = New DevExpress.XtraEditors.PanelControl()
        Me.TRangoPaginasInsertar = New DevExpress.XtraEditors.TextEdit()
        Me.RaPaginasInsertar = New DevExpress.XtraEditors.RadioGroup()
        Me.TNPaginasInsertar = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TDocInsertar = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelCriterioCombinacion = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TPaginaComenzarCombinacion = New DevExpress.XtraEditors.TextEdit()
        Me.LPaginaComenzarCombinacion = New DevExpress.XtraEditors.LabelControl()
        Me.TPaginaPosicionInsercion = New DevExpress.XtraEditors.TextEdit()
        Me.RaCriterio = New DevExpress.XtraEditors.RadioGroup()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelDocOriginal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDocOriginal.SuspendLayout()
        CType(Me.TNPaginasOri.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDocOri.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelDocInsertar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDocInsertar.SuspendLayout()
        CType(Me.TRangoPaginasInsertar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaPaginasInsertar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNPaginasInsertar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDocInsertar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelCriterioCombinacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCriterioCombinacion.SuspendLayout()
        CType(Me.TPaginaComenzarCombinacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPaginaPosicionInsercion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaCriterio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelDocOriginal
        '
        Me.PanelDocOriginal.Controls.Add(Me.TNPaginasOri)
        Me.PanelDocOriginal.Controls.Add(Me.LabelControl2)
        Me.PanelDocOriginal.Controls.Add(Me.TDocOri)
        Me.PanelDocOriginal.Controls.Add(Me.LDocOri)
        Me.PanelDocOriginal.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDocOriginal.Location = New System.Drawing.Point(0, 0)
        Me.PanelDocOriginal.Name = "PanelDocOriginal"
        Me.PanelDocOriginal.Size = New System.Drawing.Size(550, 65)
        Me.PanelDocOriginal.TabIndex = 0
        '
        'TNPaginasOri
        '
        Me.TNPaginasOri.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNPaginasOri.Location = New System.Drawing.Point(489, 31)
        Me.TNPaginasOri.Name = "TNPaginasOri"
        Me.TNPaginasOri.Properties.ReadOnly = True
        Me.TNPaginasOri.Size = New System.Drawing.Size(52, 20)
        Me.TNPaginasOri.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Location = New System.Drawing.Point(489, 12)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Nº páginas"
        '
        'TDocOri
        '
        Me.TDocOri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDocOri.Location = New System.Drawing.Point(12, 31)
        Me.TDocOri.Name = "TDocOri"
        Me.TDocOri.Properties.ReadOnly = True
        Me.TDocOri.Size = New System.Drawing.Size(471, 20)
        Me.TDocOri.TabIndex = 1
        '
        'LDocOri
        '
        Me.LDocOri.Location = New System.Drawing.Point(12, 12)
        Me.LDocOri.Name = "LDocOri"
        Me.LDocOri.Size = New System.Drawing.Size(91, 13)
        Me.LDocOri.TabIndex = 0
        Me.LDocOri.Text = "Documento original"
        '
        'PanelDocInsertar
        '
        Me.PanelDocInsertar.Controls.Add(Me.TRangoPaginasInsertar)
        Me.PanelDocInsertar.Controls.Add(Me.RaPaginasInsertar)
        Me.PanelDocInsertar.Controls.Add(Me.TNPaginasInsertar)
        Me.PanelDocInsertar.Controls.Add(Me.LabelControl3)
        Me.PanelDocInsertar.Controls.Add(Me.TDocInsertar)
        Me.PanelDocInsertar.Controls.Add(Me.LabelControl1)
        Me.PanelDocInsertar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDocInsertar.Location = New System.Drawing.Point(0, 65)
        Me.PanelDocInsertar.Name = "PanelDocInsertar"
        Me.PanelDocInsertar.Size = New System.Drawing.Size(550, 125)
        Me.PanelDocInsertar.TabIndex = 0
        '
        'TRangoPaginasInsertar
        '
        Me.TRangoPaginasInsertar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRangoPaginasInsertar.Location = New System.Drawing.Point(199, 89)
        Me.TRangoPaginasInsertar.Name = "TRangoPaginasInsertar"
        Me.TRangoPaginasInsertar.Size = New System.Drawing.Size(265, 20)
        Me.TRangoPaginasInsertar.TabIndex = 7
        Me.TRangoPaginasInsertar.ToolTip = "Puede indicar un rango desde-hasta separando con un guión o números de páginas se" &
    "parados por comas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Por e" &
    "jemplo:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1-20" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1,3,5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1,2,4,5,8-12" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TRangoPaginasInsertar.Visible = False
        '
        'RaPaginasInsertar
        '
        Me.RaPaginasInsertar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaPaginasInsertar.Location = New System.Drawing.Point(12, 58)
        Me.RaPaginasInsertar.Name = "RaPaginasInsertar"
        Me.RaPaginasInsertar.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Insertar todas las páginas"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Insertar un rángo de páginas")})
        Me.RaPaginasInsertar.Size = New System.Drawing.Size(471, 60)
        Me.RaPaginasInsertar.TabIndex = 6
        '
        'TNPaginasInsertar
        '
        Me.TNPaginasInsertar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNPaginasInsertar.Location = New System.Drawing.Point(489, 33)
        Me.TNPaginasInsertar.Name = "TNPaginasInsertar"
        Me.TNPaginasInsertar.Properties.ReadOnly = True
        Me.TNPaginasInsertar.Size = New System.Drawing.Size(52, 20)
        Me.TNPaginasInsertar.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Location = New System.Drawing.Point(489, 14)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Nº páginas"
        '
        'TDocInsertar
        '
        Me.TDocInsertar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDocInsertar.Location = New System.Drawing.Point(12, 33)
        Me.TDocInsertar.Name = "TDocInsertar"
        Me.TDocInsertar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TDocInsertar.Properties.ReadOnly = True
        Me.TDocInsertar.Size = New System.Drawing.Size(471, 20)
        Me.TDocInsertar.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Documento a insertar"
        '
        'PanelCriterioCombinacion
        '
        Me.PanelCriterioCombinacion.Controls.Add(Me.LabelControl5)
        Me.PanelCriterioCombinacion.Controls.Add(Me.TPaginaComenzarCombinacion)
        Me.PanelCriterioCombinacion.Controls.Add(Me.LPaginaComenzarCombinacion)
        Me.PanelCriterioCombinacion.Controls.Add(Me.TPaginaPosicionInsercion)
        Me.PanelCriterioCombinacion.Controls.Add(Me.RaCriterio)
        Me.PanelCriterioCombinacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCriterioCombinacion.Location = New System.Drawing.Point(0, 190)
        Me.PanelCriterioCombinacion.Name = "PanelCriterioCombinacion"
        Me.PanelCriterioCombinacion.Size = New System.Drawing.Size(550, 126)
        Me.PanelCriterioCombinacion.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 10)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(187, 13)
        Me.LabelControl5.TabIndex = 11
        Me.LabelControl5.Text = "Criterio de combinación de documentos"
        '
        'TPaginaComenzarCombinacion
        '
        Me.TPaginaComenzarCombinacion.EditValue = "1"
        Me.TPaginaComenzarCombinacion.Location = New System.Drawing.Point(365, 89)
        Me.TPaginaComenzarCombinacion.Name = "TPaginaComenzarCombinacion"
        Me.TPaginaComenzarCombinacion.Size = New System.Drawing.Size(49, 20)
        Me.TPaginaComenzarCombinacion.TabIndex = 10
        Me.TPaginaComenzarCombinacion.ToolTip = "Puede indicar un rango desde-hasta separando con un guión o números de páginas se" &
    "parados por comas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Por e" &
    "jemplo:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1-20" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1,3,5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1,2,4,5,8-12" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TPaginaComenzarCombinacion.Visible = False
        '
        'LPaginaComenzarCombinacion
        '
        Me.LPaginaComenzarCombinacion.Appearance.BackColor = System.Drawing.Color.White
        Me.LPaginaComenzarCombinacion.Appearance.Options.UseBackColor = True
        Me.LPaginaComenzarCombinacion.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LPaginaComenzarCombinacion.Location = New System.Drawing.Point(201, 92)
        Me.LPaginaComenzarCombinacion.Name = "LPaginaComenzarCombinacion"
        Me.LPaginaComenzarCombinacion.Size = New System.Drawing.Size(157, 13)
        Me.LPaginaComenzarCombinacion.TabIndex = 9
        Me.LPaginaComenzarCombinacion.Text = "Insertar la primera tras la página"
        Me.LPaginaComenzarCombinacion.Visible = False
        '
        'TPaginaPosicionInsercion
        '
        Me.TPaginaPosicionInsercion.Location = New System.Drawing.Point(199, 64)
        Me.TPaginaPosicionInsercion.Name = "TPaginaPosicionInsercion"
        Me.TPaginaPosicionInsercion.Size = New System.Drawing.Size(51, 20)
        Me.TPaginaPosicionInsercion.TabIndex = 8
        Me.TPaginaPosicionInsercion.ToolTip = "Puede indicar un rango desde-hasta separando con un guión o números de páginas se" &
    "parados por comas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Por e" &
    "jemplo:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1-20" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1,3,5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1,2,4,5,8-12" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TPaginaPosicionInsercion.Visible = False
        '
        'RaCriterio
        '
        Me.RaCriterio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaCriterio.Location = New System.Drawing.Point(12, 29)
        Me.RaCriterio.Name = "RaCriterio"
        Me.RaCriterio.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Anexar al final del documento"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Insertar delante de una página"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Combinar intercalando páginas")})
        Me.RaCriterio.Size = New System.Drawing.Size(471, 89)
        Me.RaCriterio.TabIndex = 7
        '
        'BAceptar
        '
        Me.BAceptar.Location = New System.Drawing.Point(144, 322)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(113, 33)
        Me.BAceptar.TabIndex = 12
        Me.BAceptar.Text = "(F3) Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.Location = New System.Drawing.Point(298, 322)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(107, 33)
        Me.BCancelar.TabIndex = 13
        Me.BCancelar.Text = "Cancelar"
        '
        'FrmPdfCombinar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.PanelCriterioCombinacion)
        Me.Controls.Add(Me.PanelDocInsertar)
        Me.Controls.Add(Me.PanelDocOriginal)
        Me.MinimizeBox = False
        Me.Name = "FrmPdfCombinar"
        Me.Text = "Insertar / Combinar documentos PDF"
        CType(Me.PanelDocOriginal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDocOriginal.ResumeLayout(False)
        Me.PanelDocOriginal.PerformLayout()
        CType(Me.TNPaginasOri.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDocOri.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelDocInsertar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDocInsertar.ResumeLayout(False)
        Me.PanelDocInsertar.PerformLayout()
        CType(Me.TRangoPaginasInsertar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaPaginasInsertar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNPaginasInsertar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDocInsertar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelCriterioCombinacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCriterioCombinacion.ResumeLayout(False)
        Me.PanelCriterioCombinacion.PerformLayout()
        CType(Me.TPaginaComenzarCombinacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPaginaPosicionInsercion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaCriterio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelDocOriginal As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelDocInsertar As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TNPaginasOri As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TDocOri As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LDocOri As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TRangoPaginasInsertar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RaPaginasInsertar As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents TNPaginasInsertar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TDocInsertar As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelCriterioCombinacion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents RaCriterio As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents TPaginaPosicionInsercion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TPaginaComenzarCombinacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LPaginaComenzarCombinacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
End Class
