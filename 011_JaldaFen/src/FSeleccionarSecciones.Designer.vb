<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSeleccionarSecciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSeleccionarSecciones))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListFamilias = New System.Windows.Forms.ListBox()
        Me.PanelTopFamilia = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.PanelTopSeccion = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanelTopFamilia.SuspendLayout()
        Me.PanelTopSeccion.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListFamilias)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelTopFamilia)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.TV)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelTopSeccion)
        '
        'ListFamilias
        '
        resources.ApplyResources(Me.ListFamilias, "ListFamilias")
        Me.ListFamilias.FormattingEnabled = True
        Me.ListFamilias.Name = "ListFamilias"
        '
        'PanelTopFamilia
        '
        resources.ApplyResources(Me.PanelTopFamilia, "PanelTopFamilia")
        Me.PanelTopFamilia.Controls.Add(Me.Label1)
        Me.PanelTopFamilia.Name = "PanelTopFamilia"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TV
        '
        resources.ApplyResources(Me.TV, "TV")
        Me.TV.Name = "TV"
        '
        'PanelTopSeccion
        '
        resources.ApplyResources(Me.PanelTopSeccion, "PanelTopSeccion")
        Me.PanelTopSeccion.Controls.Add(Me.Label2)
        Me.PanelTopSeccion.Name = "PanelTopSeccion"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        resources.ApplyResources(Me.TSB_Aceptar, "TSB_Aceptar")
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        '
        'TSB_Cancelar
        '
        resources.ApplyResources(Me.TSB_Cancelar, "TSB_Cancelar")
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        '
        'FSeleccionarSecciones
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FSeleccionarSecciones"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanelTopFamilia.ResumeLayout(False)
        Me.PanelTopFamilia.PerformLayout()
        Me.PanelTopSeccion.ResumeLayout(False)
        Me.PanelTopSeccion.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Aceptar As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents TV As TreeView
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents PanelTopFamilia As Panel
    Friend WithEvents PanelTopSeccion As Panel
    Friend WithEvents ListFamilias As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
