<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Inputbox
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Inputbox))
        Me.PanelNumerico = New DevExpress.XtraEditors.PanelControl()
        Me.BPunto = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum0 = New DevExpress.XtraEditors.SimpleButton()
        Me.BBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum6 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum5 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum4 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum9 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum8 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNum7 = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelRespuesta = New DevExpress.XtraEditors.PanelControl()
        Me.BRespuesta = New DevExpress.XtraEditors.SimpleButton()
        Me.TRespuesta = New System.Windows.Forms.TextBox()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelPregunta = New DevExpress.XtraEditors.PanelControl()
        Me.LPregunta = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LAviso = New DevExpress.XtraEditors.LabelControl()
        Me.PanelAviso = New DevExpress.XtraEditors.PanelControl()
        CType(Me.PanelNumerico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNumerico.SuspendLayout()
        CType(Me.PanelRespuesta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRespuesta.SuspendLayout()
        CType(Me.PanelPregunta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPregunta.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelAviso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAviso.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelNumerico
        '
        Me.PanelNumerico.Controls.Add(Me.BPunto)
        Me.PanelNumerico.Controls.Add(Me.BNum0)
        Me.PanelNumerico.Controls.Add(Me.BBorrar)
        Me.PanelNumerico.Controls.Add(Me.BNum3)
        Me.PanelNumerico.Controls.Add(Me.BNum2)
        Me.PanelNumerico.Controls.Add(Me.BNum1)
        Me.PanelNumerico.Controls.Add(Me.BNum6)
        Me.PanelNumerico.Controls.Add(Me.BNum5)
        Me.PanelNumerico.Controls.Add(Me.BNum4)
        Me.PanelNumerico.Controls.Add(Me.BNum9)
        Me.PanelNumerico.Controls.Add(Me.BNum8)
        Me.PanelNumerico.Controls.Add(Me.BNum7)
        Me.PanelNumerico.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelNumerico.Location = New System.Drawing.Point(3, 74)
        Me.PanelNumerico.Name = "PanelNumerico"
        Me.PanelNumerico.Size = New System.Drawing.Size(337, 309)
        Me.PanelNumerico.TabIndex = 0
        '
        'BPunto
        '
        Me.BPunto.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BPunto.Appearance.Options.UseFont = True
        Me.BPunto.Location = New System.Drawing.Point(231, 238)
        Me.BPunto.Name = "BPunto"
        Me.BPunto.Size = New System.Drawing.Size(95, 60)
        Me.BPunto.TabIndex = 11
        Me.BPunto.TabStop = False
        Me.BPunto.Text = "."
        '
        'BNum0
        '
        Me.BNum0.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum0.Appearance.Options.UseFont = True
        Me.BNum0.Location = New System.Drawing.Point(121, 238)
        Me.BNum0.Name = "BNum0"
        Me.BNum0.Size = New System.Drawing.Size(95, 60)
        Me.BNum0.TabIndex = 10
        Me.BNum0.TabStop = False
        Me.BNum0.Text = "0"
        '
        'BBorrar
        '
        Me.BBorrar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BBorrar.Appearance.Options.UseFont = True
        Me.BBorrar.Appearance.Options.UseTextOptions = True
        Me.BBorrar.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.BBorrar.ImageOptions.Image = CType(resources.GetObject("BBorrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBorrar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BBorrar.Location = New System.Drawing.Point(11, 238)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.Size = New System.Drawing.Size(95, 60)
        Me.BBorrar.TabIndex = 9
        Me.BBorrar.TabStop = False
        '
        'BNum3
        '
        Me.BNum3.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum3.Appearance.Options.UseFont = True
        Me.BNum3.Location = New System.Drawing.Point(231, 162)
        Me.BNum3.Name = "BNum3"
        Me.BNum3.Size = New System.Drawing.Size(95, 60)
        Me.BNum3.TabIndex = 8
        Me.BNum3.TabStop = False
        Me.BNum3.Text = "3"
        '
        'BNum2
        '
        Me.BNum2.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum2.Appearance.Options.UseFont = True
        Me.BNum2.Location = New System.Drawing.Point(121, 162)
        Me.BNum2.Name = "BNum2"
        Me.BNum2.Size = New System.Drawing.Size(95, 60)
        Me.BNum2.TabIndex = 7
        Me.BNum2.TabStop = False
        Me.BNum2.Text = "2"
        '
        'BNum1
        '
        Me.BNum1.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum1.Appearance.Options.UseFont = True
        Me.BNum1.Location = New System.Drawing.Point(11, 162)
        Me.BNum1.Name = "BNum1"
        Me.BNum1.Size = New System.Drawing.Size(95, 60)
        Me.BNum1.TabIndex = 6
        Me.BNum1.TabStop = False
        Me.BNum1.Text = "1"
        '
        'BNum6
        '
        Me.BNum6.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum6.Appearance.Options.UseFont = True
        Me.BNum6.Location = New System.Drawing.Point(231, 86)
        Me.BNum6.Name = "BNum6"
        Me.BNum6.Size = New System.Drawing.Size(95, 60)
        Me.BNum6.TabIndex = 5
        Me.BNum6.TabStop = False
        Me.BNum6.Text = "6"
        '
        'BNum5
        '
        Me.BNum5.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum5.Appearance.Options.UseFont = True
        Me.BNum5.Location = New System.Drawing.Point(121, 86)
        Me.BNum5.Name = "BNum5"
        Me.BNum5.Size = New System.Drawing.Size(95, 60)
        Me.BNum5.TabIndex = 5
        Me.BNum5.TabStop = False
        Me.BNum5.Text = "5"
        '
        'BNum4
        '
        Me.BNum4.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum4.Appearance.Options.UseFont = True
        Me.BNum4.Location = New System.Drawing.Point(11, 86)
        Me.BNum4.Name = "BNum4"
        Me.BNum4.Size = New System.Drawing.Size(95, 60)
        Me.BNum4.TabIndex = 4
        Me.BNum4.TabStop = False
        Me.BNum4.Text = "4"
        '
        'BNum9
        '
        Me.BNum9.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum9.Appearance.Options.UseFont = True
        Me.BNum9.Location = New System.Drawing.Point(231, 11)
        Me.BNum9.Name = "BNum9"
        Me.BNum9.Size = New System.Drawing.Size(95, 60)
        Me.BNum9.TabIndex = 2
        Me.BNum9.TabStop = False
        Me.BNum9.Text = "9"
        '
        'BNum8
        '
        Me.BNum8.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum8.Appearance.Options.UseFont = True
        Me.BNum8.Location = New System.Drawing.Point(121, 11)
        Me.BNum8.Name = "BNum8"
        Me.BNum8.Size = New System.Drawing.Size(95, 60)
        Me.BNum8.TabIndex = 1
        Me.BNum8.TabStop = False
        Me.BNum8.Text = "8"
        '
        'BNum7
        '
        Me.BNum7.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.BNum7.Appearance.Options.UseFont = True
        Me.BNum7.Location = New System.Drawing.Point(11, 11)
        Me.BNum7.Name = "BNum7"
        Me.BNum7.Size = New System.Drawing.Size(95, 60)
        Me.BNum7.TabIndex = 0
        Me.BNum7.TabStop = False
        Me.BNum7.Text = "7"
        '
        'PanelRespuesta
        '
        Me.PanelRespuesta.Controls.Add(Me.BRespuesta)
        Me.PanelRespuesta.Controls.Add(Me.TRespuesta)
        Me.PanelRespuesta.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelRespuesta.Location = New System.Drawing.Point(3, 383)
        Me.PanelRespuesta.Name = "PanelRespuesta"
        Me.PanelRespuesta.Size = New System.Drawing.Size(337, 64)
        Me.PanelRespuesta.TabIndex = 1
        '
        'BRespuesta
        '
        Me.BRespuesta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRespuesta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BRespuesta.Appearance.Options.UseFont = True
        Me.BRespuesta.ImageOptions.Image = CType(resources.GetObject("BRespuesta.ImageOptions.Image"), System.Drawing.Image)
        Me.BRespuesta.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BRespuesta.Location = New System.Drawing.Point(269, 14)
        Me.BRespuesta.Name = "BRespuesta"
        Me.BRespuesta.Size = New System.Drawing.Size(56, 44)
        Me.BRespuesta.TabIndex = 12
        Me.BRespuesta.TabStop = False
        '
        'TRespuesta
        '
        Me.TRespuesta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRespuesta.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.TRespuesta.Location = New System.Drawing.Point(11, 14)
        Me.TRespuesta.MaxLength = 0
        Me.TRespuesta.Name = "TRespuesta"
        Me.TRespuesta.Size = New System.Drawing.Size(252, 40)
        Me.TRespuesta.TabIndex = 0
        '
        'BAceptar
        '
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.ImageOptions.Image = CType(resources.GetObject("BAceptar.ImageOptions.Image"), System.Drawing.Image)
        Me.BAceptar.Location = New System.Drawing.Point(11, 5)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(148, 54)
        Me.BAceptar.TabIndex = 3
        Me.BAceptar.Text = "(F3) &Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.ImageOptions.Image = CType(resources.GetObject("BCancelar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCancelar.Location = New System.Drawing.Point(186, 5)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(141, 54)
        Me.BCancelar.TabIndex = 4
        Me.BCancelar.Text = "&Cancelar"
        '
        'PanelPregunta
        '
        Me.PanelPregunta.Controls.Add(Me.LPregunta)
        Me.PanelPregunta.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPregunta.Location = New System.Drawing.Point(3, 3)
        Me.PanelPregunta.Name = "PanelPregunta"
        Me.PanelPregunta.Size = New System.Drawing.Size(337, 71)
        Me.PanelPregunta.TabIndex = 5
        '
        'LPregunta
        '
        Me.LPregunta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPregunta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LPregunta.Appearance.Options.UseFont = True
        Me.LPregunta.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LPregunta.Location = New System.Drawing.Point(11, 5)
        Me.LPregunta.Name = "LPregunta"
        Me.LPregunta.Size = New System.Drawing.Size(316, 60)
        Me.LPregunta.TabIndex = 0
        Me.LPregunta.Text = "Valor"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.BAceptar)
        Me.PanelControl3.Controls.Add(Me.BCancelar)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(3, 485)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(337, 64)
        Me.PanelControl3.TabIndex = 6
        '
        'LAviso
        '
        Me.LAviso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAviso.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAviso.Location = New System.Drawing.Point(11, 5)
        Me.LAviso.Name = "LAviso"
        Me.LAviso.Size = New System.Drawing.Size(315, 28)
        Me.LAviso.TabIndex = 14
        '
        'PanelAviso
        '
        Me.PanelAviso.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelAviso.Controls.Add(Me.LAviso)
        Me.PanelAviso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAviso.Location = New System.Drawing.Point(3, 447)
        Me.PanelAviso.Name = "PanelAviso"
        Me.PanelAviso.Size = New System.Drawing.Size(337, 38)
        Me.PanelAviso.TabIndex = 7
        '
        'XF_Inputbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(343, 552)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelAviso)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.PanelRespuesta)
        Me.Controls.Add(Me.PanelNumerico)
        Me.Controls.Add(Me.PanelPregunta)
        Me.KeyPreview = True
        Me.Name = "XF_Inputbox"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "STR"
        CType(Me.PanelNumerico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNumerico.ResumeLayout(False)
        CType(Me.PanelRespuesta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRespuesta.ResumeLayout(False)
        Me.PanelRespuesta.PerformLayout()
        CType(Me.PanelPregunta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPregunta.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.PanelAviso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAviso.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelNumerico As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelRespuesta As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BNum7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPunto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNum0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRespuesta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelPregunta As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LPregunta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TRespuesta As System.Windows.Forms.TextBox
    Friend WithEvents LAviso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelAviso As DevExpress.XtraEditors.PanelControl
End Class
