<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FImprimirDT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FImprimirDT))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SFiltro = New System.Windows.Forms.ToolStripSeparator()
        Me.GrLineas = New System.Windows.Forms.GroupBox()
        Me.ChSoloSeleccion = New System.Windows.Forms.CheckBox()
        Me.GrCampos = New System.Windows.Forms.GroupBox()
        Me.TFormato = New System.Windows.Forms.TextBox()
        Me.LFormato = New System.Windows.Forms.Label()
        Me.BTodo = New System.Windows.Forms.Button()
        Me.TLongitud = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BAnular = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RaDerecha = New System.Windows.Forms.RadioButton()
        Me.ChList = New System.Windows.Forms.CheckedListBox()
        Me.LCampo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RaIzquierda = New System.Windows.Forms.RadioButton()
        Me.GrEncabezamiento = New System.Windows.Forms.GroupBox()
        Me.GrTitulo = New System.Windows.Forms.GroupBox()
        Me.TTitulo1 = New System.Windows.Forms.TextBox()
        Me.TTitulo2 = New System.Windows.Forms.TextBox()
        Me.TTitulo3 = New System.Windows.Forms.TextBox()
        Me.ChMarco = New System.Windows.Forms.CheckBox()
        Me.ChFecha = New System.Windows.Forms.CheckBox()
        Me.ChPagina = New System.Windows.Forms.CheckBox()
        Me.ChCampos = New System.Windows.Forms.CheckBox()
        Me.GrImpresora = New System.Windows.Forms.GroupBox()
        Me.BImpresora = New System.Windows.Forms.Button()
        Me.LImpresora = New System.Windows.Forms.Label()
        Me.LFuente = New System.Windows.Forms.Label()
        Me.BFuente = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBHorizontal = New System.Windows.Forms.RadioButton()
        Me.RBVertical = New System.Windows.Forms.RadioButton()
        Me.BPropPagina = New System.Windows.Forms.Button()
        Me.TSB_Info = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.GrLineas.SuspendLayout()
        Me.GrCampos.SuspendLayout()
        Me.GrEncabezamiento.SuspendLayout()
        Me.GrTitulo.SuspendLayout()
        Me.GrImpresora.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Info, Me.ToolStripSeparator1, Me.TSB_Imprimir, Me.TSB_VistaPrevia, Me.SFiltro, Me.TSB_Cancelar})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'SFiltro
        '
        resources.ApplyResources(Me.SFiltro, "SFiltro")
        Me.SFiltro.Name = "SFiltro"
        '
        'GrLineas
        '
        resources.ApplyResources(Me.GrLineas, "GrLineas")
        Me.GrLineas.Controls.Add(Me.ChSoloSeleccion)
        Me.GrLineas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrLineas.Name = "GrLineas"
        Me.GrLineas.TabStop = False
        '
        'ChSoloSeleccion
        '
        resources.ApplyResources(Me.ChSoloSeleccion, "ChSoloSeleccion")
        Me.ChSoloSeleccion.BackColor = System.Drawing.SystemColors.Control
        Me.ChSoloSeleccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSoloSeleccion.Name = "ChSoloSeleccion"
        Me.ChSoloSeleccion.UseVisualStyleBackColor = False
        '
        'GrCampos
        '
        resources.ApplyResources(Me.GrCampos, "GrCampos")
        Me.GrCampos.Controls.Add(Me.TFormato)
        Me.GrCampos.Controls.Add(Me.LFormato)
        Me.GrCampos.Controls.Add(Me.BTodo)
        Me.GrCampos.Controls.Add(Me.TLongitud)
        Me.GrCampos.Controls.Add(Me.Label3)
        Me.GrCampos.Controls.Add(Me.BAnular)
        Me.GrCampos.Controls.Add(Me.Label2)
        Me.GrCampos.Controls.Add(Me.RaDerecha)
        Me.GrCampos.Controls.Add(Me.ChList)
        Me.GrCampos.Controls.Add(Me.LCampo)
        Me.GrCampos.Controls.Add(Me.Label1)
        Me.GrCampos.Controls.Add(Me.RaIzquierda)
        Me.GrCampos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrCampos.Name = "GrCampos"
        Me.GrCampos.TabStop = False
        '
        'TFormato
        '
        resources.ApplyResources(Me.TFormato, "TFormato")
        Me.TFormato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFormato.Name = "TFormato"
        '
        'LFormato
        '
        resources.ApplyResources(Me.LFormato, "LFormato")
        Me.LFormato.BackColor = System.Drawing.SystemColors.Control
        Me.LFormato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFormato.Name = "LFormato"
        '
        'BTodo
        '
        resources.ApplyResources(Me.BTodo, "BTodo")
        Me.BTodo.BackColor = System.Drawing.SystemColors.Control
        Me.BTodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTodo.Name = "BTodo"
        Me.BTodo.UseVisualStyleBackColor = False
        '
        'TLongitud
        '
        resources.ApplyResources(Me.TLongitud, "TLongitud")
        Me.TLongitud.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLongitud.Name = "TLongitud"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'BAnular
        '
        resources.ApplyResources(Me.BAnular, "BAnular")
        Me.BAnular.BackColor = System.Drawing.SystemColors.Control
        Me.BAnular.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAnular.Name = "BAnular"
        Me.BAnular.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'RaDerecha
        '
        resources.ApplyResources(Me.RaDerecha, "RaDerecha")
        Me.RaDerecha.BackColor = System.Drawing.SystemColors.Control
        Me.RaDerecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaDerecha.Name = "RaDerecha"
        Me.RaDerecha.UseVisualStyleBackColor = False
        '
        'ChList
        '
        resources.ApplyResources(Me.ChList, "ChList")
        Me.ChList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChList.CheckOnClick = True
        Me.ChList.Name = "ChList"
        '
        'LCampo
        '
        resources.ApplyResources(Me.LCampo, "LCampo")
        Me.LCampo.BackColor = System.Drawing.SystemColors.Control
        Me.LCampo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCampo.Name = "LCampo"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'RaIzquierda
        '
        resources.ApplyResources(Me.RaIzquierda, "RaIzquierda")
        Me.RaIzquierda.BackColor = System.Drawing.SystemColors.Control
        Me.RaIzquierda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaIzquierda.Name = "RaIzquierda"
        Me.RaIzquierda.UseVisualStyleBackColor = False
        '
        'GrEncabezamiento
        '
        resources.ApplyResources(Me.GrEncabezamiento, "GrEncabezamiento")
        Me.GrEncabezamiento.Controls.Add(Me.GrTitulo)
        Me.GrEncabezamiento.Controls.Add(Me.ChMarco)
        Me.GrEncabezamiento.Controls.Add(Me.ChFecha)
        Me.GrEncabezamiento.Controls.Add(Me.ChPagina)
        Me.GrEncabezamiento.Controls.Add(Me.ChCampos)
        Me.GrEncabezamiento.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEncabezamiento.Name = "GrEncabezamiento"
        Me.GrEncabezamiento.TabStop = False
        '
        'GrTitulo
        '
        resources.ApplyResources(Me.GrTitulo, "GrTitulo")
        Me.GrTitulo.Controls.Add(Me.TTitulo1)
        Me.GrTitulo.Controls.Add(Me.TTitulo2)
        Me.GrTitulo.Controls.Add(Me.TTitulo3)
        Me.GrTitulo.Name = "GrTitulo"
        Me.GrTitulo.TabStop = False
        '
        'TTitulo1
        '
        resources.ApplyResources(Me.TTitulo1, "TTitulo1")
        Me.TTitulo1.Name = "TTitulo1"
        Me.TTitulo1.Tag = ""
        '
        'TTitulo2
        '
        resources.ApplyResources(Me.TTitulo2, "TTitulo2")
        Me.TTitulo2.Name = "TTitulo2"
        Me.TTitulo2.Tag = ""
        '
        'TTitulo3
        '
        resources.ApplyResources(Me.TTitulo3, "TTitulo3")
        Me.TTitulo3.Name = "TTitulo3"
        Me.TTitulo3.Tag = ""
        '
        'ChMarco
        '
        resources.ApplyResources(Me.ChMarco, "ChMarco")
        Me.ChMarco.BackColor = System.Drawing.SystemColors.Control
        Me.ChMarco.Checked = True
        Me.ChMarco.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChMarco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMarco.Name = "ChMarco"
        Me.ChMarco.UseVisualStyleBackColor = False
        '
        'ChFecha
        '
        resources.ApplyResources(Me.ChFecha, "ChFecha")
        Me.ChFecha.BackColor = System.Drawing.SystemColors.Control
        Me.ChFecha.Checked = True
        Me.ChFecha.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChFecha.Name = "ChFecha"
        Me.ChFecha.UseVisualStyleBackColor = False
        '
        'ChPagina
        '
        resources.ApplyResources(Me.ChPagina, "ChPagina")
        Me.ChPagina.BackColor = System.Drawing.SystemColors.Control
        Me.ChPagina.Checked = True
        Me.ChPagina.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPagina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPagina.Name = "ChPagina"
        Me.ChPagina.UseVisualStyleBackColor = False
        '
        'ChCampos
        '
        resources.ApplyResources(Me.ChCampos, "ChCampos")
        Me.ChCampos.BackColor = System.Drawing.SystemColors.Control
        Me.ChCampos.Checked = True
        Me.ChCampos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCampos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCampos.Name = "ChCampos"
        Me.ChCampos.UseVisualStyleBackColor = False
        '
        'GrImpresora
        '
        resources.ApplyResources(Me.GrImpresora, "GrImpresora")
        Me.GrImpresora.Controls.Add(Me.BImpresora)
        Me.GrImpresora.Controls.Add(Me.LImpresora)
        Me.GrImpresora.Controls.Add(Me.LFuente)
        Me.GrImpresora.Controls.Add(Me.BFuente)
        Me.GrImpresora.Controls.Add(Me.BPropPagina)
        Me.GrImpresora.Controls.Add(Me.GroupBox2)
        Me.GrImpresora.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrImpresora.Name = "GrImpresora"
        Me.GrImpresora.TabStop = False
        '
        'BImpresora
        '
        resources.ApplyResources(Me.BImpresora, "BImpresora")
        Me.BImpresora.BackColor = System.Drawing.SystemColors.Control
        Me.BImpresora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImpresora.Name = "BImpresora"
        Me.BImpresora.UseVisualStyleBackColor = False
        '
        'LImpresora
        '
        resources.ApplyResources(Me.LImpresora, "LImpresora")
        Me.LImpresora.BackColor = System.Drawing.SystemColors.Control
        Me.LImpresora.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LImpresora.Name = "LImpresora"
        '
        'LFuente
        '
        resources.ApplyResources(Me.LFuente, "LFuente")
        Me.LFuente.BackColor = System.Drawing.SystemColors.Control
        Me.LFuente.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LFuente.Name = "LFuente"
        '
        'BFuente
        '
        resources.ApplyResources(Me.BFuente, "BFuente")
        Me.BFuente.BackColor = System.Drawing.SystemColors.Control
        Me.BFuente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFuente.Name = "BFuente"
        Me.BFuente.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.RBHorizontal)
        Me.GroupBox2.Controls.Add(Me.RBVertical)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'RBHorizontal
        '
        resources.ApplyResources(Me.RBHorizontal, "RBHorizontal")
        Me.RBHorizontal.BackColor = System.Drawing.SystemColors.Control
        Me.RBHorizontal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBHorizontal.Name = "RBHorizontal"
        Me.RBHorizontal.UseVisualStyleBackColor = False
        '
        'RBVertical
        '
        resources.ApplyResources(Me.RBVertical, "RBVertical")
        Me.RBVertical.BackColor = System.Drawing.SystemColors.Control
        Me.RBVertical.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBVertical.Name = "RBVertical"
        Me.RBVertical.UseVisualStyleBackColor = False
        '
        'BPropPagina
        '
        resources.ApplyResources(Me.BPropPagina, "BPropPagina")
        Me.BPropPagina.BackColor = System.Drawing.SystemColors.Control
        Me.BPropPagina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPropPagina.Name = "BPropPagina"
        Me.BPropPagina.UseVisualStyleBackColor = False
        '
        'TSB_Info
        '
        resources.ApplyResources(Me.TSB_Info, "TSB_Info")
        Me.TSB_Info.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Info.Image = My.Resources.Resources.INFO
        Me.TSB_Info.Name = "TSB_Info"
        '
        'TSB_Imprimir
        '
        resources.ApplyResources(Me.TSB_Imprimir, "TSB_Imprimir")
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        '
        'TSB_VistaPrevia
        '
        resources.ApplyResources(Me.TSB_VistaPrevia, "TSB_VistaPrevia")
        Me.TSB_VistaPrevia.Image = My.Resources.Resources.PrintPreviewHS
        Me.TSB_VistaPrevia.Name = "TSB_VistaPrevia"
        '
        'TSB_Cancelar
        '
        resources.ApplyResources(Me.TSB_Cancelar, "TSB_Cancelar")
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar_16
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        '
        'FImprimirDT
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrLineas)
        Me.Controls.Add(Me.GrCampos)
        Me.Controls.Add(Me.GrEncabezamiento)
        Me.Controls.Add(Me.GrImpresora)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "FImprimirDT"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrLineas.ResumeLayout(False)
        Me.GrLineas.PerformLayout()
        Me.GrCampos.ResumeLayout(False)
        Me.GrCampos.PerformLayout()
        Me.GrEncabezamiento.ResumeLayout(False)
        Me.GrEncabezamiento.PerformLayout()
        Me.GrTitulo.ResumeLayout(False)
        Me.GrTitulo.PerformLayout()
        Me.GrImpresora.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_VistaPrevia As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Info As System.Windows.Forms.ToolStripButton
    Friend WithEvents SFiltro As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrLineas As System.Windows.Forms.GroupBox
    Friend WithEvents ChSoloSeleccion As System.Windows.Forms.CheckBox
    Friend WithEvents GrCampos As System.Windows.Forms.GroupBox
    Friend WithEvents BTodo As System.Windows.Forms.Button
    Friend WithEvents TLongitud As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BAnular As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RaDerecha As System.Windows.Forms.RadioButton
    Friend WithEvents ChList As System.Windows.Forms.CheckedListBox
    Friend WithEvents LCampo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RaIzquierda As System.Windows.Forms.RadioButton
    Friend WithEvents GrEncabezamiento As System.Windows.Forms.GroupBox
    Friend WithEvents GrTitulo As System.Windows.Forms.GroupBox
    Friend WithEvents TTitulo1 As System.Windows.Forms.TextBox
    Friend WithEvents TTitulo2 As System.Windows.Forms.TextBox
    Friend WithEvents TTitulo3 As System.Windows.Forms.TextBox
    Friend WithEvents ChMarco As System.Windows.Forms.CheckBox
    Friend WithEvents ChFecha As System.Windows.Forms.CheckBox
    Friend WithEvents ChPagina As System.Windows.Forms.CheckBox
    Friend WithEvents ChCampos As System.Windows.Forms.CheckBox
    Friend WithEvents GrImpresora As System.Windows.Forms.GroupBox
    Friend WithEvents BImpresora As System.Windows.Forms.Button
    Friend WithEvents LImpresora As System.Windows.Forms.Label
    Friend WithEvents LFuente As System.Windows.Forms.Label
    Friend WithEvents BFuente As System.Windows.Forms.Button
    Friend WithEvents BPropPagina As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBHorizontal As System.Windows.Forms.RadioButton
    Friend WithEvents RBVertical As System.Windows.Forms.RadioButton
    Friend WithEvents TFormato As System.Windows.Forms.TextBox
    Friend WithEvents LFormato As System.Windows.Forms.Label
End Class
