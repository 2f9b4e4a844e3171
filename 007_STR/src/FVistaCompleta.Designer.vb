<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FVistaCompleta
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVistaCompleta))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.P2 = New System.Windows.Forms.PictureBox()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_ZoomVentana = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomTodo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomAnterior = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Desplazar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OpcionesDibujo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Dibujar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_3D = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.CMenuImprimir = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImprimirDatosYResultadosNuméricosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirGráficoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TS1.SuspendLayout()
        Me.CMenuImprimir.SuspendLayout()
        Me.SuspendLayout()
        '
        'P2
        '
        Me.P2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P2.BackColor = System.Drawing.Color.White
        Me.P2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P2.Location = New System.Drawing.Point(2, 27)
        Me.P2.Name = "P2"
        Me.P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P2.Size = New System.Drawing.Size(632, 475)
        Me.P2.TabIndex = 2
        Me.P2.TabStop = False
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_ZoomVentana, Me.TSB_ZoomTodo, Me.TSB_ZoomAnterior, Me.TSB_ZoomMas, Me.TSB_ZoomMenos, Me.TSB_Desplazar, Me.ToolStripSeparator1, Me.TSB_OpcionesDibujo, Me.TSB_Dibujar, Me.ToolStripSeparator2, Me.TSB_3D, Me.ToolStripSeparator3, Me.TSB_Imprimir})
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(639, 25)
        Me.TS1.TabIndex = 4
        Me.TS1.Text = "ToolStrip1"
        '
        'TSB_ZoomVentana
        '
        Me.TSB_ZoomVentana.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomVentana.Image = My.Resources.ZoomVentana
        Me.TSB_ZoomVentana.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomVentana.Name = "TSB_ZoomVentana"
        Me.TSB_ZoomVentana.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomVentana.Text = "Zoom ventana"
        '
        'TSB_ZoomTodo
        '
        Me.TSB_ZoomTodo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomTodo.Image = My.Resources.ZoomTodo
        Me.TSB_ZoomTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomTodo.Name = "TSB_ZoomTodo"
        Me.TSB_ZoomTodo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomTodo.Text = "Zoom todo"
        '
        'TSB_ZoomAnterior
        '
        Me.TSB_ZoomAnterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomAnterior.Image = My.Resources.ZoomAnterior
        Me.TSB_ZoomAnterior.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomAnterior.Name = "TSB_ZoomAnterior"
        Me.TSB_ZoomAnterior.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomAnterior.Text = "Zoom anterior"
        '
        'TSB_ZoomMas
        '
        Me.TSB_ZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMas.Image = My.Resources.ZoomMas
        Me.TSB_ZoomMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMas.Name = "TSB_ZoomMas"
        Me.TSB_ZoomMas.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMas.Text = "Ampliar zoom"
        '
        'TSB_ZoomMenos
        '
        Me.TSB_ZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMenos.Image = My.Resources.ZoomMenos
        Me.TSB_ZoomMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMenos.Name = "TSB_ZoomMenos"
        Me.TSB_ZoomMenos.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMenos.Text = "Reducir zoom"
        '
        'TSB_Desplazar
        '
        Me.TSB_Desplazar.CheckOnClick = True
        Me.TSB_Desplazar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Desplazar.Image = My.Resources.Desplazar
        Me.TSB_Desplazar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Desplazar.Name = "TSB_Desplazar"
        Me.TSB_Desplazar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Desplazar.Text = "Desplazar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OpcionesDibujo
        '
        Me.TSB_OpcionesDibujo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_OpcionesDibujo.Image = My.Resources.CheckBoxHS
        Me.TSB_OpcionesDibujo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OpcionesDibujo.Name = "TSB_OpcionesDibujo"
        Me.TSB_OpcionesDibujo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_OpcionesDibujo.Text = "Opciones de dibujo"
        '
        'TSB_Dibujar
        '
        Me.TSB_Dibujar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Dibujar.Image = My.Resources.Dibujar
        Me.TSB_Dibujar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Dibujar.Name = "TSB_Dibujar"
        Me.TSB_Dibujar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Dibujar.Text = "Redibujar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_3D
        '
        Me.TSB_3D.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_3D.Image = CType(resources.GetObject("TSB_3D.Image"), System.Drawing.Image)
        Me.TSB_3D.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_3D.Name = "TSB_3D"
        Me.TSB_3D.Size = New System.Drawing.Size(24, 22)
        Me.TSB_3D.Text = "3D"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'CMenuImprimir
        '
        Me.CMenuImprimir.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirDatosYResultadosNuméricosToolStripMenuItem, Me.ImprimirGráficoToolStripMenuItem})
        Me.CMenuImprimir.Name = "CMenuImprimir"
        Me.CMenuImprimir.Size = New System.Drawing.Size(267, 48)
        '
        'ImprimirDatosYResultadosNuméricosToolStripMenuItem
        '
        Me.ImprimirDatosYResultadosNuméricosToolStripMenuItem.Name = "ImprimirDatosYResultadosNuméricosToolStripMenuItem"
        Me.ImprimirDatosYResultadosNuméricosToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.ImprimirDatosYResultadosNuméricosToolStripMenuItem.Text = "Imprimir datos y resultados numéricos"
        '
        'ImprimirGráficoToolStripMenuItem
        '
        Me.ImprimirGráficoToolStripMenuItem.Name = "ImprimirGráficoToolStripMenuItem"
        Me.ImprimirGráficoToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.ImprimirGráficoToolStripMenuItem.Text = "Imprimir gráfico"
        '
        'FVistaCompleta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 507)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.P2)
        Me.Name = "FVistaCompleta"
        Me.Text = "STR"
        CType(Me.P2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.CMenuImprimir.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ToolTip1 As ToolTip
    Public WithEvents P2 As PictureBox
    Friend WithEvents TS1 As ToolStrip
    Friend WithEvents TSB_ZoomVentana As ToolStripButton
    Friend WithEvents TSB_ZoomTodo As ToolStripButton
    Friend WithEvents TSB_ZoomAnterior As ToolStripButton
    Friend WithEvents TSB_ZoomMas As ToolStripButton
    Friend WithEvents TSB_ZoomMenos As ToolStripButton
    Friend WithEvents TSB_Desplazar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_OpcionesDibujo As ToolStripButton
    Friend WithEvents TSB_Dibujar As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSB_3D As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSB_Imprimir As ToolStripButton
    Friend WithEvents CMenuImprimir As ContextMenuStrip
    Friend WithEvents ImprimirDatosYResultadosNuméricosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImprimirGráficoToolStripMenuItem As ToolStripMenuItem
End Class
