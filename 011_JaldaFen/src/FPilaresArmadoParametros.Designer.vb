<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPilaresArmadoParametros
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPilaresArmadoParametros))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TSepMinDiam = New System.Windows.Forms.TextBox()
        Me.TSepMaxima = New System.Windows.Forms.TextBox()
        Me.TSepMinima = New System.Windows.Forms.TextBox()
        Me._L_L_13 = New System.Windows.Forms.Label()
        Me._L_L_12 = New System.Windows.Forms.Label()
        Me._L_L_5 = New System.Windows.Forms.Label()
        Me._L_L_7 = New System.Windows.Forms.Label()
        Me._L_L_6 = New System.Windows.Forms.Label()
        Me._L_L_4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrCuantias = New System.Windows.Forms.GroupBox()
        Me.TPMax = New System.Windows.Forms.TextBox()
        Me.TPMin = New System.Windows.Forms.TextBox()
        Me.TAsMaximo = New System.Windows.Forms.TextBox()
        Me.TAsMinimo = New System.Windows.Forms.TextBox()
        Me.LLPMax = New System.Windows.Forms.Label()
        Me.LPMax = New System.Windows.Forms.Label()
        Me.LLPMin = New System.Windows.Forms.Label()
        Me.LPmin = New System.Windows.Forms.Label()
        Me._L_L_3 = New System.Windows.Forms.Label()
        Me._L_L_2 = New System.Windows.Forms.Label()
        Me._L_L_1 = New System.Windows.Forms.Label()
        Me._L_L_0 = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.FrCuantias.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TSepMinDiam)
        Me.Frame1.Controls.Add(Me.TSepMaxima)
        Me.Frame1.Controls.Add(Me.TSepMinima)
        Me.Frame1.Controls.Add(Me._L_L_13)
        Me.Frame1.Controls.Add(Me._L_L_12)
        Me.Frame1.Controls.Add(Me._L_L_5)
        Me.Frame1.Controls.Add(Me._L_L_7)
        Me.Frame1.Controls.Add(Me._L_L_6)
        Me.Frame1.Controls.Add(Me._L_L_4)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        '
        'TSepMinDiam
        '
        Me.TSepMinDiam.AcceptsReturn = True
        Me.TSepMinDiam.BackColor = System.Drawing.SystemColors.Window
        Me.TSepMinDiam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSepMinDiam.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TSepMinDiam, "TSepMinDiam")
        Me.TSepMinDiam.Name = "TSepMinDiam"
        '
        'TSepMaxima
        '
        Me.TSepMaxima.AcceptsReturn = True
        Me.TSepMaxima.BackColor = System.Drawing.SystemColors.Window
        Me.TSepMaxima.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSepMaxima.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TSepMaxima, "TSepMaxima")
        Me.TSepMaxima.Name = "TSepMaxima"
        '
        'TSepMinima
        '
        Me.TSepMinima.AcceptsReturn = True
        Me.TSepMinima.BackColor = System.Drawing.SystemColors.Window
        Me.TSepMinima.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSepMinima.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TSepMinima, "TSepMinima")
        Me.TSepMinima.Name = "TSepMinima"
        '
        '_L_L_13
        '
        resources.ApplyResources(Me._L_L_13, "_L_L_13")
        Me._L_L_13.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_13.Name = "_L_L_13"
        '
        '_L_L_12
        '
        resources.ApplyResources(Me._L_L_12, "_L_L_12")
        Me._L_L_12.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_12.Name = "_L_L_12"
        '
        '_L_L_5
        '
        resources.ApplyResources(Me._L_L_5, "_L_L_5")
        Me._L_L_5.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_5.Name = "_L_L_5"
        '
        '_L_L_7
        '
        resources.ApplyResources(Me._L_L_7, "_L_L_7")
        Me._L_L_7.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_7.Name = "_L_L_7"
        '
        '_L_L_6
        '
        resources.ApplyResources(Me._L_L_6, "_L_L_6")
        Me._L_L_6.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_6.Name = "_L_L_6"
        '
        '_L_L_4
        '
        resources.ApplyResources(Me._L_L_4, "_L_L_4")
        Me._L_L_4.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_4.Name = "_L_L_4"
        '
        'FrCuantias
        '
        Me.FrCuantias.BackColor = System.Drawing.SystemColors.Control
        Me.FrCuantias.Controls.Add(Me.TPMax)
        Me.FrCuantias.Controls.Add(Me.TPMin)
        Me.FrCuantias.Controls.Add(Me.TAsMaximo)
        Me.FrCuantias.Controls.Add(Me.TAsMinimo)
        Me.FrCuantias.Controls.Add(Me.LLPMax)
        Me.FrCuantias.Controls.Add(Me.LPMax)
        Me.FrCuantias.Controls.Add(Me.LLPMin)
        Me.FrCuantias.Controls.Add(Me.LPmin)
        Me.FrCuantias.Controls.Add(Me._L_L_3)
        Me.FrCuantias.Controls.Add(Me._L_L_2)
        Me.FrCuantias.Controls.Add(Me._L_L_1)
        Me.FrCuantias.Controls.Add(Me._L_L_0)
        Me.FrCuantias.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.FrCuantias, "FrCuantias")
        Me.FrCuantias.Name = "FrCuantias"
        Me.FrCuantias.TabStop = False
        '
        'TPMax
        '
        Me.TPMax.AcceptsReturn = True
        Me.TPMax.BackColor = System.Drawing.SystemColors.Window
        Me.TPMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPMax.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TPMax, "TPMax")
        Me.TPMax.Name = "TPMax"
        '
        'TPMin
        '
        Me.TPMin.AcceptsReturn = True
        Me.TPMin.BackColor = System.Drawing.SystemColors.Window
        Me.TPMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPMin.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TPMin, "TPMin")
        Me.TPMin.Name = "TPMin"
        '
        'TAsMaximo
        '
        Me.TAsMaximo.AcceptsReturn = True
        Me.TAsMaximo.BackColor = System.Drawing.SystemColors.Window
        Me.TAsMaximo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAsMaximo.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TAsMaximo, "TAsMaximo")
        Me.TAsMaximo.Name = "TAsMaximo"
        '
        'TAsMinimo
        '
        Me.TAsMinimo.AcceptsReturn = True
        Me.TAsMinimo.BackColor = System.Drawing.SystemColors.Window
        Me.TAsMinimo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAsMinimo.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TAsMinimo, "TAsMinimo")
        Me.TAsMinimo.Name = "TAsMinimo"
        '
        'LLPMax
        '
        resources.ApplyResources(Me.LLPMax, "LLPMax")
        Me.LLPMax.BackColor = System.Drawing.SystemColors.Control
        Me.LLPMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLPMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLPMax.Name = "LLPMax"
        '
        'LPMax
        '
        resources.ApplyResources(Me.LPMax, "LPMax")
        Me.LPMax.BackColor = System.Drawing.SystemColors.Control
        Me.LPMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPMax.Name = "LPMax"
        '
        'LLPMin
        '
        resources.ApplyResources(Me.LLPMin, "LLPMin")
        Me.LLPMin.BackColor = System.Drawing.SystemColors.Control
        Me.LLPMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLPMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLPMin.Name = "LLPMin"
        '
        'LPmin
        '
        resources.ApplyResources(Me.LPmin, "LPmin")
        Me.LPmin.BackColor = System.Drawing.SystemColors.Control
        Me.LPmin.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPmin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPmin.Name = "LPmin"
        '
        '_L_L_3
        '
        resources.ApplyResources(Me._L_L_3, "_L_L_3")
        Me._L_L_3.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_3.Name = "_L_L_3"
        '
        '_L_L_2
        '
        resources.ApplyResources(Me._L_L_2, "_L_L_2")
        Me._L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_2.Name = "_L_L_2"
        '
        '_L_L_1
        '
        resources.ApplyResources(Me._L_L_1, "_L_L_1")
        Me._L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_1.Name = "_L_L_1"
        '
        '_L_L_0
        '
        resources.ApplyResources(Me._L_L_0, "_L_L_0")
        Me._L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_0.Name = "_L_L_0"
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.BCerrar, "BCerrar")
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FPilaresArmadoParametros
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.FrCuantias)
        Me.Controls.Add(Me.BCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FPilaresArmadoParametros"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrCuantias.ResumeLayout(False)
        Me.FrCuantias.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents TSepMinDiam As System.Windows.Forms.TextBox
    Public WithEvents TSepMaxima As System.Windows.Forms.TextBox
    Public WithEvents TSepMinima As System.Windows.Forms.TextBox
    Public WithEvents _L_L_13 As System.Windows.Forms.Label
    Public WithEvents _L_L_12 As System.Windows.Forms.Label
    Public WithEvents _L_L_5 As System.Windows.Forms.Label
    Public WithEvents _L_L_7 As System.Windows.Forms.Label
    Public WithEvents _L_L_6 As System.Windows.Forms.Label
    Public WithEvents _L_L_4 As System.Windows.Forms.Label
    Public WithEvents FrCuantias As System.Windows.Forms.GroupBox
    Public WithEvents TPMax As System.Windows.Forms.TextBox
    Public WithEvents TPMin As System.Windows.Forms.TextBox
    Public WithEvents TAsMaximo As System.Windows.Forms.TextBox
    Public WithEvents TAsMinimo As System.Windows.Forms.TextBox
    Public WithEvents LLPMax As System.Windows.Forms.Label
    Public WithEvents LPMax As System.Windows.Forms.Label
    Public WithEvents LLPMin As System.Windows.Forms.Label
    Public WithEvents LPmin As System.Windows.Forms.Label
    Public WithEvents _L_L_3 As System.Windows.Forms.Label
    Public WithEvents _L_L_2 As System.Windows.Forms.Label
    Public WithEvents _L_L_1 As System.Windows.Forms.Label
    Public WithEvents _L_L_0 As System.Windows.Forms.Label
    Public WithEvents BCerrar As System.Windows.Forms.Button
#End Region
End Class
