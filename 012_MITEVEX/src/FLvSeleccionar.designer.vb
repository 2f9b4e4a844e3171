<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLvSeleccionar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FLvSeleccionar))
        Me.TS_Barra = New System.Windows.Forms.ToolStrip()
        Me.TSTSep = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Filtro = New System.Windows.Forms.ToolStripLabel()
        Me.TST_Filtro = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSL_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LV = New System.Windows.Forms.ListView()
        Me.PropiedadesButton = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Lista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.AceptarButton = New System.Windows.Forms.ToolStripButton()
        Me.CancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.TS_Barra.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS_Barra
        '
        resources.ApplyResources(Me.TS_Barra, "TS_Barra")
        Me.TS_Barra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropiedadesButton, Me.TSTSep, Me.TSL_Filtro, Me.TST_Filtro, Me.TSB_Lista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.AceptarButton, Me.CancelarButton})
        Me.TS_Barra.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TS_Barra.Name = "TS_Barra"
        '
        'TSTSep
        '
        resources.ApplyResources(Me.TSTSep, "TSTSep")
        Me.TSTSep.Name = "TSTSep"
        '
        'TSL_Filtro
        '
        resources.ApplyResources(Me.TSL_Filtro, "TSL_Filtro")
        Me.TSL_Filtro.Name = "TSL_Filtro"
        '
        'TST_Filtro
        '
        resources.ApplyResources(Me.TST_Filtro, "TST_Filtro")
        Me.TST_Filtro.Name = "TST_Filtro"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'StatusStrip1
        '
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Info})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'TSL_Info
        '
        resources.ApplyResources(Me.TSL_Info, "TSL_Info")
        Me.TSL_Info.Name = "TSL_Info"
        '
        'LV
        '
        resources.ApplyResources(Me.LV, "LV")
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.Name = "LV"
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'PropiedadesButton
        '
        resources.ApplyResources(Me.PropiedadesButton, "PropiedadesButton")
        Me.PropiedadesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PropiedadesButton.Name = "PropiedadesButton"
        Me.PropiedadesButton.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'TSB_Lista
        '
        resources.ApplyResources(Me.TSB_Lista, "TSB_Lista")
        Me.TSB_Lista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Lista.Image = My.Resources.Resources.RehacerLista_16
        Me.TSB_Lista.Name = "TSB_Lista"
        '
        'TSB_Copiar
        '
        resources.ApplyResources(Me.TSB_Copiar, "TSB_Copiar")
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Resources.CopyHS
        Me.TSB_Copiar.Name = "TSB_Copiar"
        '
        'TSB_Imprimir
        '
        resources.ApplyResources(Me.TSB_Imprimir, "TSB_Imprimir")
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        '
        'AceptarButton
        '
        resources.ApplyResources(Me.AceptarButton, "AceptarButton")
        Me.AceptarButton.Image = My.Resources.Resources.Aceptar_16
        Me.AceptarButton.Name = "AceptarButton"
        Me.AceptarButton.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'CancelarButton
        '
        resources.ApplyResources(Me.CancelarButton, "CancelarButton")
        Me.CancelarButton.Image = My.Resources.Resources.Cancelar_16
        Me.CancelarButton.Name = "CancelarButton"
        '
        'FLvSeleccionar
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TS_Barra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.Name = "FLvSeleccionar"
        Me.TS_Barra.ResumeLayout(False)
        Me.TS_Barra.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TS_Barra As System.Windows.Forms.ToolStrip
    Friend WithEvents PropiedadesButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSTSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_Filtro As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TST_Filtro As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TSB_Lista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AceptarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSL_Info As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LV As System.Windows.Forms.ListView
End Class
