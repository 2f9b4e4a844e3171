<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FUds
    Inherits System.Windows.Forms.Form

    'Form es reemplazada para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FUds))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrUds = New System.Windows.Forms.GroupBox()
        Me.TUdLong = New System.Windows.Forms.TextBox()
        Me.TUdFza = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GrUds.SuspendLayout()
        Me.SuspendLayout()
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
        Me.TSB_Aceptar.Image = Global.BelreMex.My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        '
        'TSB_Cancelar
        '
        resources.ApplyResources(Me.TSB_Cancelar, "TSB_Cancelar")
        Me.TSB_Cancelar.Image = Global.BelreMex.My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        '
        'GrUds
        '
        resources.ApplyResources(Me.GrUds, "GrUds")
        Me.GrUds.Controls.Add(Me.TUdLong)
        Me.GrUds.Controls.Add(Me.TUdFza)
        Me.GrUds.Controls.Add(Me.Label2)
        Me.GrUds.Controls.Add(Me.Label1)
        Me.GrUds.Name = "GrUds"
        Me.GrUds.TabStop = False
        '
        'TUdLong
        '
        resources.ApplyResources(Me.TUdLong, "TUdLong")
        Me.TUdLong.Name = "TUdLong"
        '
        'TUdFza
        '
        resources.ApplyResources(Me.TUdFza, "TUdFza")
        Me.TUdFza.Name = "TUdFza"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'LInfo
        '
        resources.ApplyResources(Me.LInfo, "LInfo")
        Me.LInfo.ForeColor = System.Drawing.Color.Red
        Me.LInfo.Name = "LInfo"
        '
        'FUds
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.GrUds)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FUds"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrUds.ResumeLayout(False)
        Me.GrUds.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GrUds As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TUdLong As System.Windows.Forms.TextBox
    Friend WithEvents TUdFza As System.Windows.Forms.TextBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
End Class
