<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FProp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FProp))
        Me.GrPieDePagina = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TPieCentro = New System.Windows.Forms.TextBox()
        Me.TPieDerecha = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPieIzquierda = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GrMarco = New System.Windows.Forms.GroupBox()
        Me.BRutaLogo = New System.Windows.Forms.Button()
        Me.TRutaLogo = New System.Windows.Forms.TextBox()
        Me.ChLogoStr = New System.Windows.Forms.CheckBox()
        Me.ChColocarMarco = New System.Windows.Forms.CheckBox()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.GrTitulo = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TCabeceraPagina = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TDescripcion = New System.Windows.Forms.TextBox()
        Me.LTitulo = New System.Windows.Forms.Label()
        Me.TTitulo = New System.Windows.Forms.TextBox()
        Me.TCabeceraTexto1 = New System.Windows.Forms.TextBox()
        Me.TCabeceraTexto2 = New System.Windows.Forms.TextBox()
        Me.TCabeceraTexto3 = New System.Windows.Forms.TextBox()
        Me.TCabeceraTexto4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GrPieDePagina.SuspendLayout()
        Me.GrMarco.SuspendLayout()
        Me.GrTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrPieDePagina
        '
        Me.GrPieDePagina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrPieDePagina.Controls.Add(Me.Label6)
        Me.GrPieDePagina.Controls.Add(Me.TPieCentro)
        Me.GrPieDePagina.Controls.Add(Me.TPieDerecha)
        Me.GrPieDePagina.Controls.Add(Me.Label4)
        Me.GrPieDePagina.Controls.Add(Me.TPieIzquierda)
        Me.GrPieDePagina.Controls.Add(Me.Label3)
        Me.GrPieDePagina.Controls.Add(Me.Label5)
        Me.GrPieDePagina.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrPieDePagina.Location = New System.Drawing.Point(7, 269)
        Me.GrPieDePagina.Name = "GrPieDePagina"
        Me.GrPieDePagina.Size = New System.Drawing.Size(575, 84)
        Me.GrPieDePagina.TabIndex = 2
        Me.GrPieDePagina.TabStop = False
        Me.GrPieDePagina.Text = "PIE DE PAGINA"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Número de página:  #NP#"
        '
        'TPieCentro
        '
        Me.TPieCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPieCentro.Location = New System.Drawing.Point(132, 36)
        Me.TPieCentro.Name = "TPieCentro"
        Me.TPieCentro.Size = New System.Drawing.Size(309, 20)
        Me.TPieCentro.TabIndex = 3
        Me.TPieCentro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TPieDerecha
        '
        Me.TPieDerecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPieDerecha.Location = New System.Drawing.Point(447, 36)
        Me.TPieDerecha.Name = "TPieDerecha"
        Me.TPieDerecha.Size = New System.Drawing.Size(120, 20)
        Me.TPieDerecha.TabIndex = 5
        Me.TPieDerecha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(515, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Derecha"
        '
        'TPieIzquierda
        '
        Me.TPieIzquierda.Location = New System.Drawing.Point(4, 36)
        Me.TPieIzquierda.Name = "TPieIzquierda"
        Me.TPieIzquierda.Size = New System.Drawing.Size(122, 20)
        Me.TPieIzquierda.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Izquierda"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(168, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 23)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Centro"
        '
        'GrMarco
        '
        Me.GrMarco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrMarco.Controls.Add(Me.BRutaLogo)
        Me.GrMarco.Controls.Add(Me.TRutaLogo)
        Me.GrMarco.Controls.Add(Me.ChLogoStr)
        Me.GrMarco.Controls.Add(Me.ChColocarMarco)
        Me.GrMarco.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrMarco.Location = New System.Drawing.Point(7, 172)
        Me.GrMarco.Name = "GrMarco"
        Me.GrMarco.Size = New System.Drawing.Size(575, 91)
        Me.GrMarco.TabIndex = 1
        Me.GrMarco.TabStop = False
        Me.GrMarco.Text = "MARCO"
        '
        'BRutaLogo
        '
        Me.BRutaLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRutaLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRutaLogo.Location = New System.Drawing.Point(535, 48)
        Me.BRutaLogo.Name = "BRutaLogo"
        Me.BRutaLogo.Size = New System.Drawing.Size(33, 20)
        Me.BRutaLogo.TabIndex = 3
        Me.BRutaLogo.Text = "..."
        Me.BRutaLogo.UseVisualStyleBackColor = True
        '
        'TRutaLogo
        '
        Me.TRutaLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRutaLogo.Location = New System.Drawing.Point(132, 48)
        Me.TRutaLogo.Name = "TRutaLogo"
        Me.TRutaLogo.Size = New System.Drawing.Size(400, 20)
        Me.TRutaLogo.TabIndex = 2
        '
        'ChLogoStr
        '
        Me.ChLogoStr.AutoSize = True
        Me.ChLogoStr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChLogoStr.Location = New System.Drawing.Point(44, 51)
        Me.ChLogoStr.Name = "ChLogoStr"
        Me.ChLogoStr.Size = New System.Drawing.Size(84, 17)
        Me.ChLogoStr.TabIndex = 1
        Me.ChLogoStr.Text = "Mostrar logo"
        '
        'ChColocarMarco
        '
        Me.ChColocarMarco.AutoSize = True
        Me.ChColocarMarco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChColocarMarco.Location = New System.Drawing.Point(44, 28)
        Me.ChColocarMarco.Name = "ChColocarMarco"
        Me.ChColocarMarco.Size = New System.Drawing.Size(144, 17)
        Me.ChColocarMarco.TabIndex = 0
        Me.ChColocarMarco.Text = "Colocar marco de página"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(308, 370)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(76, 40)
        Me.BCancelar.TabIndex = 4
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BAceptar.Location = New System.Drawing.Point(178, 370)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(84, 40)
        Me.BAceptar.TabIndex = 3
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GrTitulo
        '
        Me.GrTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTitulo.Controls.Add(Me.Label8)
        Me.GrTitulo.Controls.Add(Me.TCabeceraTexto4)
        Me.GrTitulo.Controls.Add(Me.TCabeceraTexto3)
        Me.GrTitulo.Controls.Add(Me.TCabeceraTexto2)
        Me.GrTitulo.Controls.Add(Me.TCabeceraTexto1)
        Me.GrTitulo.Controls.Add(Me.Label7)
        Me.GrTitulo.Controls.Add(Me.TCabeceraPagina)
        Me.GrTitulo.Controls.Add(Me.Label2)
        Me.GrTitulo.Controls.Add(Me.TFecha)
        Me.GrTitulo.Controls.Add(Me.Label1)
        Me.GrTitulo.Controls.Add(Me.TDescripcion)
        Me.GrTitulo.Controls.Add(Me.LTitulo)
        Me.GrTitulo.Controls.Add(Me.TTitulo)
        Me.GrTitulo.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrTitulo.Location = New System.Drawing.Point(7, 12)
        Me.GrTitulo.Name = "GrTitulo"
        Me.GrTitulo.Size = New System.Drawing.Size(575, 156)
        Me.GrTitulo.TabIndex = 0
        Me.GrTitulo.TabStop = False
        Me.GrTitulo.Text = "TITULO"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 23)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Cabecera"
        '
        'TCabeceraPagina
        '
        Me.TCabeceraPagina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCabeceraPagina.Location = New System.Drawing.Point(76, 120)
        Me.TCabeceraPagina.Name = "TCabeceraPagina"
        Me.TCabeceraPagina.Size = New System.Drawing.Size(491, 20)
        Me.TCabeceraPagina.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Fecha"
        '
        'TFecha
        '
        Me.TFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFecha.Location = New System.Drawing.Point(76, 72)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(363, 20)
        Me.TFecha.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Descripción"
        '
        'TDescripcion
        '
        Me.TDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDescripcion.Location = New System.Drawing.Point(76, 48)
        Me.TDescripcion.Name = "TDescripcion"
        Me.TDescripcion.Size = New System.Drawing.Size(363, 20)
        Me.TDescripcion.TabIndex = 3
        '
        'LTitulo
        '
        Me.LTitulo.AutoSize = True
        Me.LTitulo.Location = New System.Drawing.Point(4, 26)
        Me.LTitulo.Name = "LTitulo"
        Me.LTitulo.Size = New System.Drawing.Size(35, 13)
        Me.LTitulo.TabIndex = 0
        Me.LTitulo.Text = "Título"
        '
        'TTitulo
        '
        Me.TTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTitulo.Location = New System.Drawing.Point(76, 24)
        Me.TTitulo.Name = "TTitulo"
        Me.TTitulo.Size = New System.Drawing.Size(363, 20)
        Me.TTitulo.TabIndex = 1
        '
        'TCabeceraTexto1
        '
        Me.TCabeceraTexto1.Location = New System.Drawing.Point(445, 24)
        Me.TCabeceraTexto1.Name = "TCabeceraTexto1"
        Me.TCabeceraTexto1.Size = New System.Drawing.Size(122, 20)
        Me.TCabeceraTexto1.TabIndex = 8
        '
        'TCabeceraTexto2
        '
        Me.TCabeceraTexto2.Location = New System.Drawing.Point(445, 48)
        Me.TCabeceraTexto2.Name = "TCabeceraTexto2"
        Me.TCabeceraTexto2.Size = New System.Drawing.Size(122, 20)
        Me.TCabeceraTexto2.TabIndex = 9
        '
        'TCabeceraTexto3
        '
        Me.TCabeceraTexto3.Location = New System.Drawing.Point(445, 72)
        Me.TCabeceraTexto3.Name = "TCabeceraTexto3"
        Me.TCabeceraTexto3.Size = New System.Drawing.Size(122, 20)
        Me.TCabeceraTexto3.TabIndex = 10
        '
        'TCabeceraTexto4
        '
        Me.TCabeceraTexto4.Location = New System.Drawing.Point(445, 96)
        Me.TCabeceraTexto4.Name = "TCabeceraTexto4"
        Me.TCabeceraTexto4.Size = New System.Drawing.Size(122, 20)
        Me.TCabeceraTexto4.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(441, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Textos cabecera derecha"
        '
        'FProp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 422)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrPieDePagina)
        Me.Controls.Add(Me.GrMarco)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.GrTitulo)
        Me.KeyPreview = True
        Me.Name = "FProp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propiedades"
        Me.GrPieDePagina.ResumeLayout(False)
        Me.GrPieDePagina.PerformLayout()
        Me.GrMarco.ResumeLayout(False)
        Me.GrMarco.PerformLayout()
        Me.GrTitulo.ResumeLayout(False)
        Me.GrTitulo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrPieDePagina As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TPieCentro As System.Windows.Forms.TextBox
    Friend WithEvents TPieDerecha As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TPieIzquierda As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GrMarco As System.Windows.Forms.GroupBox
    Friend WithEvents BRutaLogo As System.Windows.Forms.Button
    Friend WithEvents TRutaLogo As System.Windows.Forms.TextBox
    Friend WithEvents ChLogoStr As System.Windows.Forms.CheckBox
    Friend WithEvents ChColocarMarco As System.Windows.Forms.CheckBox
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents GrTitulo As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TCabeceraPagina As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LTitulo As System.Windows.Forms.Label
    Friend WithEvents TTitulo As System.Windows.Forms.TextBox
    Friend WithEvents TCabeceraTexto4 As System.Windows.Forms.TextBox
    Friend WithEvents TCabeceraTexto3 As System.Windows.Forms.TextBox
    Friend WithEvents TCabeceraTexto2 As System.Windows.Forms.TextBox
    Friend WithEvents TCabeceraTexto1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
