<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTiposArmadoDef
#Region "Código generado por el Diseñador de Windows Forms "
    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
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
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTiposArmadoDef))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._TCanto_1 = New System.Windows.Forms.TextBox()
        Me._TCanto_0 = New System.Windows.Forms.TextBox()
        Me._TAncho_1 = New System.Windows.Forms.TextBox()
        Me._TAncho_0 = New System.Windows.Forms.TextBox()
        Me._L_L_12 = New System.Windows.Forms.Label()
        Me._L_L_11 = New System.Windows.Forms.Label()
        Me._L_L_10 = New System.Windows.Forms.Label()
        Me._L_L_9 = New System.Windows.Forms.Label()
        Me._L_L_8 = New System.Windows.Forms.Label()
        Me._L_L_7 = New System.Windows.Forms.Label()
        Me._L_L_6 = New System.Windows.Forms.Label()
        Me._L_L_5 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TRecMeca = New System.Windows.Forms.TextBox()
        Me.TDiametro = New System.Windows.Forms.TextBox()
        Me.TNY = New System.Windows.Forms.TextBox()
        Me.TNZ = New System.Windows.Forms.TextBox()
        Me.TAsEsquina = New System.Windows.Forms.TextBox()
        Me._L_L_15 = New System.Windows.Forms.Label()
        Me._L_L_14 = New System.Windows.Forms.Label()
        Me._L_L_13 = New System.Windows.Forms.Label()
        Me._L_L_0 = New System.Windows.Forms.Label()
        Me._L_L_1 = New System.Windows.Forms.Label()
        Me._L_L_2 = New System.Windows.Forms.Label()
        Me._L_L_3 = New System.Windows.Forms.Label()
        Me._L_L_4 = New System.Windows.Forms.Label()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolTip1.SetToolTip(Me.ToolStrip1, resources.GetString("ToolStrip1.ToolTip"))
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
        'Frame2
        '
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._TCanto_1)
        Me.Frame2.Controls.Add(Me._TCanto_0)
        Me.Frame2.Controls.Add(Me._TAncho_1)
        Me.Frame2.Controls.Add(Me._TAncho_0)
        Me.Frame2.Controls.Add(Me._L_L_12)
        Me.Frame2.Controls.Add(Me._L_L_11)
        Me.Frame2.Controls.Add(Me._L_L_10)
        Me.Frame2.Controls.Add(Me._L_L_9)
        Me.Frame2.Controls.Add(Me._L_L_8)
        Me.Frame2.Controls.Add(Me._L_L_7)
        Me.Frame2.Controls.Add(Me._L_L_6)
        Me.Frame2.Controls.Add(Me._L_L_5)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame2, resources.GetString("Frame2.ToolTip"))
        '
        '_TCanto_1
        '
        Me._TCanto_1.AcceptsReturn = True
        resources.ApplyResources(Me._TCanto_1, "_TCanto_1")
        Me._TCanto_1.BackColor = System.Drawing.SystemColors.Window
        Me._TCanto_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TCanto_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TCanto_1.Name = "_TCanto_1"
        Me.ToolTip1.SetToolTip(Me._TCanto_1, resources.GetString("_TCanto_1.ToolTip"))
        '
        '_TCanto_0
        '
        Me._TCanto_0.AcceptsReturn = True
        resources.ApplyResources(Me._TCanto_0, "_TCanto_0")
        Me._TCanto_0.BackColor = System.Drawing.SystemColors.Window
        Me._TCanto_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TCanto_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TCanto_0.Name = "_TCanto_0"
        Me.ToolTip1.SetToolTip(Me._TCanto_0, resources.GetString("_TCanto_0.ToolTip"))
        '
        '_TAncho_1
        '
        Me._TAncho_1.AcceptsReturn = True
        resources.ApplyResources(Me._TAncho_1, "_TAncho_1")
        Me._TAncho_1.BackColor = System.Drawing.SystemColors.Window
        Me._TAncho_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TAncho_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TAncho_1.Name = "_TAncho_1"
        Me.ToolTip1.SetToolTip(Me._TAncho_1, resources.GetString("_TAncho_1.ToolTip"))
        '
        '_TAncho_0
        '
        Me._TAncho_0.AcceptsReturn = True
        resources.ApplyResources(Me._TAncho_0, "_TAncho_0")
        Me._TAncho_0.BackColor = System.Drawing.SystemColors.Window
        Me._TAncho_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TAncho_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TAncho_0.Name = "_TAncho_0"
        Me.ToolTip1.SetToolTip(Me._TAncho_0, resources.GetString("_TAncho_0.ToolTip"))
        '
        '_L_L_12
        '
        resources.ApplyResources(Me._L_L_12, "_L_L_12")
        Me._L_L_12.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_12.Name = "_L_L_12"
        Me.ToolTip1.SetToolTip(Me._L_L_12, resources.GetString("_L_L_12.ToolTip"))
        '
        '_L_L_11
        '
        resources.ApplyResources(Me._L_L_11, "_L_L_11")
        Me._L_L_11.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_11.Name = "_L_L_11"
        Me.ToolTip1.SetToolTip(Me._L_L_11, resources.GetString("_L_L_11.ToolTip"))
        '
        '_L_L_10
        '
        resources.ApplyResources(Me._L_L_10, "_L_L_10")
        Me._L_L_10.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_10.Name = "_L_L_10"
        Me.ToolTip1.SetToolTip(Me._L_L_10, resources.GetString("_L_L_10.ToolTip"))
        '
        '_L_L_9
        '
        resources.ApplyResources(Me._L_L_9, "_L_L_9")
        Me._L_L_9.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_9.Name = "_L_L_9"
        Me.ToolTip1.SetToolTip(Me._L_L_9, resources.GetString("_L_L_9.ToolTip"))
        '
        '_L_L_8
        '
        resources.ApplyResources(Me._L_L_8, "_L_L_8")
        Me._L_L_8.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_8.Name = "_L_L_8"
        Me.ToolTip1.SetToolTip(Me._L_L_8, resources.GetString("_L_L_8.ToolTip"))
        '
        '_L_L_7
        '
        resources.ApplyResources(Me._L_L_7, "_L_L_7")
        Me._L_L_7.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_7.Name = "_L_L_7"
        Me.ToolTip1.SetToolTip(Me._L_L_7, resources.GetString("_L_L_7.ToolTip"))
        '
        '_L_L_6
        '
        resources.ApplyResources(Me._L_L_6, "_L_L_6")
        Me._L_L_6.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_6.Name = "_L_L_6"
        Me.ToolTip1.SetToolTip(Me._L_L_6, resources.GetString("_L_L_6.ToolTip"))
        '
        '_L_L_5
        '
        resources.ApplyResources(Me._L_L_5, "_L_L_5")
        Me._L_L_5.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_5.Name = "_L_L_5"
        Me.ToolTip1.SetToolTip(Me._L_L_5, resources.GetString("_L_L_5.ToolTip"))
        '
        'Frame1
        '
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TRecMeca)
        Me.Frame1.Controls.Add(Me.TDiametro)
        Me.Frame1.Controls.Add(Me.TNY)
        Me.Frame1.Controls.Add(Me.TNZ)
        Me.Frame1.Controls.Add(Me.TAsEsquina)
        Me.Frame1.Controls.Add(Me._L_L_15)
        Me.Frame1.Controls.Add(Me._L_L_14)
        Me.Frame1.Controls.Add(Me._L_L_13)
        Me.Frame1.Controls.Add(Me._L_L_0)
        Me.Frame1.Controls.Add(Me._L_L_1)
        Me.Frame1.Controls.Add(Me._L_L_2)
        Me.Frame1.Controls.Add(Me._L_L_3)
        Me.Frame1.Controls.Add(Me._L_L_4)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame1, resources.GetString("Frame1.ToolTip"))
        '
        'TRecMeca
        '
        Me.TRecMeca.AcceptsReturn = True
        resources.ApplyResources(Me.TRecMeca, "TRecMeca")
        Me.TRecMeca.BackColor = System.Drawing.SystemColors.Window
        Me.TRecMeca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRecMeca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRecMeca.Name = "TRecMeca"
        Me.ToolTip1.SetToolTip(Me.TRecMeca, resources.GetString("TRecMeca.ToolTip"))
        '
        'TDiametro
        '
        Me.TDiametro.AcceptsReturn = True
        resources.ApplyResources(Me.TDiametro, "TDiametro")
        Me.TDiametro.BackColor = System.Drawing.SystemColors.Window
        Me.TDiametro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDiametro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDiametro.Name = "TDiametro"
        Me.ToolTip1.SetToolTip(Me.TDiametro, resources.GetString("TDiametro.ToolTip"))
        '
        'TNY
        '
        Me.TNY.AcceptsReturn = True
        resources.ApplyResources(Me.TNY, "TNY")
        Me.TNY.BackColor = System.Drawing.SystemColors.Window
        Me.TNY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNY.Name = "TNY"
        Me.ToolTip1.SetToolTip(Me.TNY, resources.GetString("TNY.ToolTip"))
        '
        'TNZ
        '
        Me.TNZ.AcceptsReturn = True
        resources.ApplyResources(Me.TNZ, "TNZ")
        Me.TNZ.BackColor = System.Drawing.SystemColors.Window
        Me.TNZ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNZ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNZ.Name = "TNZ"
        Me.ToolTip1.SetToolTip(Me.TNZ, resources.GetString("TNZ.ToolTip"))
        '
        'TAsEsquina
        '
        Me.TAsEsquina.AcceptsReturn = True
        resources.ApplyResources(Me.TAsEsquina, "TAsEsquina")
        Me.TAsEsquina.BackColor = System.Drawing.SystemColors.Window
        Me.TAsEsquina.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAsEsquina.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAsEsquina.Name = "TAsEsquina"
        Me.ToolTip1.SetToolTip(Me.TAsEsquina, resources.GetString("TAsEsquina.ToolTip"))
        '
        '_L_L_15
        '
        resources.ApplyResources(Me._L_L_15, "_L_L_15")
        Me._L_L_15.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_15.Name = "_L_L_15"
        Me.ToolTip1.SetToolTip(Me._L_L_15, resources.GetString("_L_L_15.ToolTip"))
        '
        '_L_L_14
        '
        resources.ApplyResources(Me._L_L_14, "_L_L_14")
        Me._L_L_14.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_14.Name = "_L_L_14"
        Me.ToolTip1.SetToolTip(Me._L_L_14, resources.GetString("_L_L_14.ToolTip"))
        '
        '_L_L_13
        '
        resources.ApplyResources(Me._L_L_13, "_L_L_13")
        Me._L_L_13.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_13.Name = "_L_L_13"
        Me.ToolTip1.SetToolTip(Me._L_L_13, resources.GetString("_L_L_13.ToolTip"))
        '
        '_L_L_0
        '
        resources.ApplyResources(Me._L_L_0, "_L_L_0")
        Me._L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_0.Name = "_L_L_0"
        Me.ToolTip1.SetToolTip(Me._L_L_0, resources.GetString("_L_L_0.ToolTip"))
        '
        '_L_L_1
        '
        resources.ApplyResources(Me._L_L_1, "_L_L_1")
        Me._L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_1.Name = "_L_L_1"
        Me.ToolTip1.SetToolTip(Me._L_L_1, resources.GetString("_L_L_1.ToolTip"))
        '
        '_L_L_2
        '
        resources.ApplyResources(Me._L_L_2, "_L_L_2")
        Me._L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_2.Name = "_L_L_2"
        Me.ToolTip1.SetToolTip(Me._L_L_2, resources.GetString("_L_L_2.ToolTip"))
        '
        '_L_L_3
        '
        resources.ApplyResources(Me._L_L_3, "_L_L_3")
        Me._L_L_3.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_3.Name = "_L_L_3"
        Me.ToolTip1.SetToolTip(Me._L_L_3, resources.GetString("_L_L_3.ToolTip"))
        '
        '_L_L_4
        '
        resources.ApplyResources(Me._L_L_4, "_L_L_4")
        Me._L_L_4.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_4.Name = "_L_L_4"
        Me.ToolTip1.SetToolTip(Me._L_L_4, resources.GetString("_L_L_4.ToolTip"))
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        resources.ApplyResources(Me.TNombre, "TNombre")
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Name = "TNombre"
        Me.ToolTip1.SetToolTip(Me.TNombre, resources.GetString("TNombre.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'P1
        '
        resources.ApplyResources(Me.P1, "P1")
        Me.P1.BackColor = System.Drawing.Color.White
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P1.Name = "P1"
        Me.P1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.P1, resources.GetString("P1.ToolTip"))
        '
        'FTiposArmadoDef
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.TNombre)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FTiposArmadoDef"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Public WithEvents Frame2 As GroupBox
    Public WithEvents _TCanto_1 As TextBox
    Public WithEvents _TCanto_0 As TextBox
    Public WithEvents _TAncho_1 As TextBox
    Public WithEvents _TAncho_0 As TextBox
    Public WithEvents _L_L_12 As Label
    Public WithEvents _L_L_11 As Label
    Public WithEvents _L_L_10 As Label
    Public WithEvents _L_L_9 As Label
    Public WithEvents _L_L_8 As Label
    Public WithEvents _L_L_7 As Label
    Public WithEvents _L_L_6 As Label
    Public WithEvents _L_L_5 As Label
    Public WithEvents Frame1 As GroupBox
    Public WithEvents TRecMeca As TextBox
    Public WithEvents TDiametro As TextBox
    Public WithEvents TNY As TextBox
    Public WithEvents TNZ As TextBox
    Public WithEvents TAsEsquina As TextBox
    Public WithEvents _L_L_15 As Label
    Public WithEvents _L_L_14 As Label
    Public WithEvents _L_L_13 As Label
    Public WithEvents _L_L_0 As Label
    Public WithEvents _L_L_1 As Label
    Public WithEvents _L_L_2 As Label
    Public WithEvents _L_L_3 As Label
    Public WithEvents _L_L_4 As Label
    Public WithEvents P1 As PictureBox
    Public WithEvents TNombre As TextBox
    Public WithEvents Label1 As Label
End Class
