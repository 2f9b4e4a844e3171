<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPreguntarValor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPreguntarValor))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.LVariable = New System.Windows.Forms.Label()
        Me.TValor = New System.Windows.Forms.TextBox()
        Me.CoUd = New System.Windows.Forms.ComboBox()
        Me.LValor = New System.Windows.Forms.Label()
        Me.LUdFinal = New System.Windows.Forms.Label()
        Me.LError = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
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
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        '
        'TSB_Cancelar
        '
        resources.ApplyResources(Me.TSB_Cancelar, "TSB_Cancelar")
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        '
        'LVariable
        '
        resources.ApplyResources(Me.LVariable, "LVariable")
        Me.LVariable.Name = "LVariable"
        '
        'TValor
        '
        resources.ApplyResources(Me.TValor, "TValor")
        Me.TValor.Name = "TValor"
        '
        'CoUd
        '
        resources.ApplyResources(Me.CoUd, "CoUd")
        Me.CoUd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUd.FormattingEnabled = True
        Me.CoUd.Name = "CoUd"
        '
        'LValor
        '
        resources.ApplyResources(Me.LValor, "LValor")
        Me.LValor.Name = "LValor"
        '
        'LUdFinal
        '
        resources.ApplyResources(Me.LUdFinal, "LUdFinal")
        Me.LUdFinal.Name = "LUdFinal"
        '
        'LError
        '
        resources.ApplyResources(Me.LError, "LError")
        Me.LError.ForeColor = System.Drawing.Color.Red
        Me.LError.Name = "LError"
        '
        'FPreguntarValor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.LError)
        Me.Controls.Add(Me.LUdFinal)
        Me.Controls.Add(Me.LValor)
        Me.Controls.Add(Me.CoUd)
        Me.Controls.Add(Me.TValor)
        Me.Controls.Add(Me.LVariable)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FPreguntarValor"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LVariable As System.Windows.Forms.Label
    Friend WithEvents TValor As System.Windows.Forms.TextBox
    Friend WithEvents CoUd As System.Windows.Forms.ComboBox
    Friend WithEvents LValor As System.Windows.Forms.Label
    Friend WithEvents LUdFinal As System.Windows.Forms.Label
    Friend WithEvents LError As System.Windows.Forms.Label
End Class
