<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FListaLv
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FListaLv))
        Me.LV = New System.Windows.Forms.ListView()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LV
        '
        resources.ApplyResources(Me.LV, "LV")
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.HoverSelection = True
        Me.LV.Name = "LV"
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'BImprimir
        '
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir.Image = My.Resources.Resources.PrintHS
        resources.ApplyResources(Me.BImprimir, "BImprimir")
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.UseVisualStyleBackColor = False
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = My.Resources.Resources.CopyHS
        resources.ApplyResources(Me.BCopiar, "BCopiar")
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        resources.ApplyResources(Me.BCerrar, "BCerrar")
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Resources.Cerrar161
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FListaLv
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.BImprimir)
        Me.Controls.Add(Me.BCopiar)
        Me.Controls.Add(Me.BCerrar)
        Me.MinimizeBox = False
        Me.Name = "FListaLv"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BImprimir As Button
    Public WithEvents BCopiar As Button
    Public WithEvents BCerrar As Button
    Public WithEvents LV As ListView
#End Region
End Class
