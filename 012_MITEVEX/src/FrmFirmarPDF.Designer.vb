<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFirmarPDF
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TRutaCertificado = New System.Windows.Forms.TextBox()
        Me.LTRutaCertificado = New System.Windows.Forms.Label()
        Me.TPassword = New System.Windows.Forms.TextBox()
        Me.LTPassword = New System.Windows.Forms.Label()
        Me.CoMetodo = New System.Windows.Forms.ComboBox()
        Me.LCoMetodo = New System.Windows.Forms.Label()
        Me.CoAlgoritmo = New System.Windows.Forms.ComboBox()
        Me.LCoAlgoritmo = New System.Windows.Forms.Label()
        Me.CoAccion = New System.Windows.Forms.ComboBox()
        Me.LCoAccion = New System.Windows.Forms.Label()
        Me.TRutaImagen = New System.Windows.Forms.TextBox()
        Me.LTRutaImagen = New System.Windows.Forms.Label()
        Me.ChIncrustarInfo = New System.Windows.Forms.CheckBox()
        Me.TX = New System.Windows.Forms.TextBox()
        Me.LTX = New System.Windows.Forms.Label()
        Me.TY = New System.Windows.Forms.TextBox()
        Me.LTY = New System.Windows.Forms.Label()
        Me.TW = New System.Windows.Forms.TextBox()
        Me.LTW = New System.Windows.Forms.Label()
        Me.TH = New System.Windows.Forms.TextBox()
        Me.LTH = New System.Windows.Forms.Label()
        Me.TGiro = New System.Windows.Forms.TextBox()
        Me.LTGiro = New System.Windows.Forms.Label()
        Me.TPagina = New System.Windows.Forms.TextBox()
        Me.LTPagina = New System.Windows.Forms.Label()
        Me.TDestino = New System.Windows.Forms.TextBox()
        Me.LTDestino = New System.Windows.Forms.Label()
        Me.ChSobreescribir = New System.Windows.Forms.CheckBox()
        Me.TEmail = New System.Windows.Forms.TextBox()
        Me.LTEmail = New System.Windows.Forms.Label()
        Me.ChProteger = New System.Windows.Forms.CheckBox()
        Me.TPasswordPropietario = New System.Windows.Forms.TextBox()
        Me.LTPasswordPropietario = New System.Windows.Forms.Label()
        Me.TPasswordUsuario = New System.Windows.Forms.TextBox()
        Me.LTPasswordUsuario = New System.Windows.Forms.Label()
        Me.ChPermitirImprimir = New System.Windows.Forms.CheckBox()
        Me.ChPermitirModificar = New System.Windows.Forms.CheckBox()
        Me.ChPermitirExtraerDatos = New System.Windows.Forms.CheckBox()
        Me.ChPermitirInteractuar = New System.Windows.Forms.CheckBox()
        Me.BCertificado = New System.Windows.Forms.Button()
        Me.BImagen = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LTRutaCertificado
        '
        Me.LTRutaCertificado.Location = New System.Drawing.Point(12, 15)
        Me.LTRutaCertificado.Name = "LTRutaCertificado"
        Me.LTRutaCertificado.Size = New System.Drawing.Size(150, 18)
        Me.LTRutaCertificado.Text = "Certificado (.pfx)"
        '
        'TRutaCertificado
        '
        Me.TRutaCertificado.Location = New System.Drawing.Point(170, 12)
        Me.TRutaCertificado.Size = New System.Drawing.Size(300, 20)
        Me.TRutaCertificado.Name = "TRutaCertificado"
        Me.TRutaCertificado.TabIndex = 0
        '
        'BCertificado
        '
        Me.BCertificado.Location = New System.Drawing.Point(472, 11)
        Me.BCertificado.Name = "BCertificado"
        Me.BCertificado.Size = New System.Drawing.Size(28, 22)
        Me.BCertificado.Text = "..."
        '
        'LTPassword
        '
        Me.LTPassword.Location = New System.Drawing.Point(12, 41)
        Me.LTPassword.Name = "LTPassword"
        Me.LTPassword.Size = New System.Drawing.Size(150, 18)
        Me.LTPassword.Text = "Contraseña"
        '
        'TPassword
        '
        Me.TPassword.Location = New System.Drawing.Point(170, 38)
        Me.TPassword.Size = New System.Drawing.Size(330, 20)
        Me.TPassword.UseSystemPasswordChar = True
        Me.TPassword.Name = "TPassword"
        Me.TPassword.TabIndex = 1
        '
        'LCoMetodo
        '
        Me.LCoMetodo.Location = New System.Drawing.Point(12, 67)
        Me.LCoMetodo.Name = "LCoMetodo"
        Me.LCoMetodo.Size = New System.Drawing.Size(150, 18)
        Me.LCoMetodo.Text = "Método"
        '
        'CoMetodo
        '
        Me.CoMetodo.Location = New System.Drawing.Point(170, 64)
        Me.CoMetodo.Size = New System.Drawing.Size(330, 20)
        Me.CoMetodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoMetodo.Name = "CoMetodo"
        Me.CoMetodo.TabIndex = 2
        '
        'LCoAlgoritmo
        '
        Me.LCoAlgoritmo.Location = New System.Drawing.Point(12, 93)
        Me.LCoAlgoritmo.Name = "LCoAlgoritmo"
        Me.LCoAlgoritmo.Size = New System.Drawing.Size(150, 18)
        Me.LCoAlgoritmo.Text = "Algoritmo hash"
        '
        'CoAlgoritmo
        '
        Me.CoAlgoritmo.Location = New System.Drawing.Point(170, 90)
        Me.CoAlgoritmo.Size = New System.Drawing.Size(330, 20)
        Me.CoAlgoritmo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAlgoritmo.Name = "CoAlgoritmo"
        Me.CoAlgoritmo.TabIndex = 3
        '
        'LCoAccion
        '
        Me.LCoAccion.Location = New System.Drawing.Point(12, 119)
        Me.LCoAccion.Name = "LCoAccion"
        Me.LCoAccion.Size = New System.Drawing.Size(150, 18)
        Me.LCoAccion.Text = "Acción"
        '
        'CoAccion
        '
        Me.CoAccion.Location = New System.Drawing.Point(170, 116)
        Me.CoAccion.Size = New System.Drawing.Size(330, 20)
        Me.CoAccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAccion.Name = "CoAccion"
        Me.CoAccion.TabIndex = 4
        '
        'LTRutaImagen
        '
        Me.LTRutaImagen.Location = New System.Drawing.Point(12, 145)
        Me.LTRutaImagen.Name = "LTRutaImagen"
        Me.LTRutaImagen.Size = New System.Drawing.Size(150, 18)
        Me.LTRutaImagen.Text = "Imagen del sello"
        '
        'TRutaImagen
        '
        Me.TRutaImagen.Location = New System.Drawing.Point(170, 142)
        Me.TRutaImagen.Size = New System.Drawing.Size(300, 20)
        Me.TRutaImagen.Name = "TRutaImagen"
        Me.TRutaImagen.TabIndex = 5
        '
        'BImagen
        '
        Me.BImagen.Location = New System.Drawing.Point(472, 141)
        Me.BImagen.Name = "BImagen"
        Me.BImagen.Size = New System.Drawing.Size(28, 22)
        Me.BImagen.Text = "..."
        '
        'ChIncrustarInfo
        '
        Me.ChIncrustarInfo.Location = New System.Drawing.Point(170, 168)
        Me.ChIncrustarInfo.Size = New System.Drawing.Size(330, 20)
        Me.ChIncrustarInfo.Text = "Incrustar información en la imagen"
        Me.ChIncrustarInfo.Name = "ChIncrustarInfo"
        Me.ChIncrustarInfo.TabIndex = 6
        '
        'LTX
        '
        Me.LTX.Location = New System.Drawing.Point(12, 197)
        Me.LTX.Name = "LTX"
        Me.LTX.Size = New System.Drawing.Size(150, 18)
        Me.LTX.Text = "X (cm)"
        '
        'TX
        '
        Me.TX.Location = New System.Drawing.Point(170, 194)
        Me.TX.Size = New System.Drawing.Size(330, 20)
        Me.TX.Name = "TX"
        Me.TX.TabIndex = 7
        '
        'LTY
        '
        Me.LTY.Location = New System.Drawing.Point(12, 223)
        Me.LTY.Name = "LTY"
        Me.LTY.Size = New System.Drawing.Size(150, 18)
        Me.LTY.Text = "Y (cm)"
        '
        'TY
        '
        Me.TY.Location = New System.Drawing.Point(170, 220)
        Me.TY.Size = New System.Drawing.Size(330, 20)
        Me.TY.Name = "TY"
        Me.TY.TabIndex = 8
        '
        'LTW
        '
        Me.LTW.Location = New System.Drawing.Point(12, 249)
        Me.LTW.Name = "LTW"
        Me.LTW.Size = New System.Drawing.Size(150, 18)
        Me.LTW.Text = "Ancho (cm)"
        '
        'TW
        '
        Me.TW.Location = New System.Drawing.Point(170, 246)
        Me.TW.Size = New System.Drawing.Size(330, 20)
        Me.TW.Name = "TW"
        Me.TW.TabIndex = 9
        '
        'LTH
        '
        Me.LTH.Location = New System.Drawing.Point(12, 275)
        Me.LTH.Name = "LTH"
        Me.LTH.Size = New System.Drawing.Size(150, 18)
        Me.LTH.Text = "Alto (cm)"
        '
        'TH
        '
        Me.TH.Location = New System.Drawing.Point(170, 272)
        Me.TH.Size = New System.Drawing.Size(330, 20)
        Me.TH.Name = "TH"
        Me.TH.TabIndex = 10
        '
        'LTGiro
        '
        Me.LTGiro.Location = New System.Drawing.Point(12, 301)
        Me.LTGiro.Name = "LTGiro"
        Me.LTGiro.Size = New System.Drawing.Size(150, 18)
        Me.LTGiro.Text = "Giro (grados)"
        '
        'TGiro
        '
        Me.TGiro.Location = New System.Drawing.Point(170, 298)
        Me.TGiro.Size = New System.Drawing.Size(330, 20)
        Me.TGiro.Name = "TGiro"
        Me.TGiro.TabIndex = 11
        '
        'LTPagina
        '
        Me.LTPagina.Location = New System.Drawing.Point(12, 327)
        Me.LTPagina.Name = "LTPagina"
        Me.LTPagina.Size = New System.Drawing.Size(150, 18)
        Me.LTPagina.Text = "Páginas (1-3;5)"
        '
        'TPagina
        '
        Me.TPagina.Location = New System.Drawing.Point(170, 324)
        Me.TPagina.Size = New System.Drawing.Size(330, 20)
        Me.TPagina.Name = "TPagina"
        Me.TPagina.TabIndex = 12
        '
        'LTDestino
        '
        Me.LTDestino.Location = New System.Drawing.Point(12, 353)
        Me.LTDestino.Name = "LTDestino"
        Me.LTDestino.Size = New System.Drawing.Size(150, 18)
        Me.LTDestino.Text = "Destino"
        '
        'TDestino
        '
        Me.TDestino.Location = New System.Drawing.Point(170, 350)
        Me.TDestino.Size = New System.Drawing.Size(330, 20)
        Me.TDestino.Name = "TDestino"
        Me.TDestino.TabIndex = 13
        '
        'ChSobreescribir
        '
        Me.ChSobreescribir.Location = New System.Drawing.Point(170, 376)
        Me.ChSobreescribir.Size = New System.Drawing.Size(330, 20)
        Me.ChSobreescribir.Text = "Sobreescribir el documento original"
        Me.ChSobreescribir.Name = "ChSobreescribir"
        Me.ChSobreescribir.TabIndex = 14
        '
        'LTEmail
        '
        Me.LTEmail.Location = New System.Drawing.Point(12, 405)
        Me.LTEmail.Name = "LTEmail"
        Me.LTEmail.Size = New System.Drawing.Size(150, 18)
        Me.LTEmail.Text = "Email"
        '
        'TEmail
        '
        Me.TEmail.Location = New System.Drawing.Point(170, 402)
        Me.TEmail.Size = New System.Drawing.Size(330, 20)
        Me.TEmail.Name = "TEmail"
        Me.TEmail.TabIndex = 15
        '
        'ChProteger
        '
        Me.ChProteger.Location = New System.Drawing.Point(170, 428)
        Me.ChProteger.Size = New System.Drawing.Size(330, 20)
        Me.ChProteger.Text = "Proteger el documento"
        Me.ChProteger.Name = "ChProteger"
        Me.ChProteger.TabIndex = 16
        '
        'LTPasswordPropietario
        '
        Me.LTPasswordPropietario.Location = New System.Drawing.Point(12, 457)
        Me.LTPasswordPropietario.Name = "LTPasswordPropietario"
        Me.LTPasswordPropietario.Size = New System.Drawing.Size(150, 18)
        Me.LTPasswordPropietario.Text = "Contraseña propietario"
        '
        'TPasswordPropietario
        '
        Me.TPasswordPropietario.Location = New System.Drawing.Point(170, 454)
        Me.TPasswordPropietario.Size = New System.Drawing.Size(330, 20)
        Me.TPasswordPropietario.UseSystemPasswordChar = True
        Me.TPasswordPropietario.Name = "TPasswordPropietario"
        Me.TPasswordPropietario.TabIndex = 17
        '
        'LTPasswordUsuario
        '
        Me.LTPasswordUsuario.Location = New System.Drawing.Point(12, 483)
        Me.LTPasswordUsuario.Name = "LTPasswordUsuario"
        Me.LTPasswordUsuario.Size = New System.Drawing.Size(150, 18)
        Me.LTPasswordUsuario.Text = "Contraseña usuario"
        '
        'TPasswordUsuario
        '
        Me.TPasswordUsuario.Location = New System.Drawing.Point(170, 480)
        Me.TPasswordUsuario.Size = New System.Drawing.Size(330, 20)
        Me.TPasswordUsuario.UseSystemPasswordChar = True
        Me.TPasswordUsuario.Name = "TPasswordUsuario"
        Me.TPasswordUsuario.TabIndex = 18
        '
        'ChPermitirImprimir
        '
        Me.ChPermitirImprimir.Location = New System.Drawing.Point(170, 506)
        Me.ChPermitirImprimir.Size = New System.Drawing.Size(330, 20)
        Me.ChPermitirImprimir.Text = "Permitir imprimir"
        Me.ChPermitirImprimir.Name = "ChPermitirImprimir"
        Me.ChPermitirImprimir.TabIndex = 19
        '
        'ChPermitirModificar
        '
        Me.ChPermitirModificar.Location = New System.Drawing.Point(170, 532)
        Me.ChPermitirModificar.Size = New System.Drawing.Size(330, 20)
        Me.ChPermitirModificar.Text = "Permitir modificar"
        Me.ChPermitirModificar.Name = "ChPermitirModificar"
        Me.ChPermitirModificar.TabIndex = 20
        '
        'ChPermitirExtraerDatos
        '
        Me.ChPermitirExtraerDatos.Location = New System.Drawing.Point(170, 558)
        Me.ChPermitirExtraerDatos.Size = New System.Drawing.Size(330, 20)
        Me.ChPermitirExtraerDatos.Text = "Permitir extraer datos"
        Me.ChPermitirExtraerDatos.Name = "ChPermitirExtraerDatos"
        Me.ChPermitirExtraerDatos.TabIndex = 21
        '
        'ChPermitirInteractuar
        '
        Me.ChPermitirInteractuar.Location = New System.Drawing.Point(170, 584)
        Me.ChPermitirInteractuar.Size = New System.Drawing.Size(330, 20)
        Me.ChPermitirInteractuar.Text = "Permitir rellenar campos"
        Me.ChPermitirInteractuar.Name = "ChPermitirInteractuar"
        Me.ChPermitirInteractuar.TabIndex = 22
        '
        'BAceptar
        '
        Me.BAceptar.Location = New System.Drawing.Point(314, 618)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(90, 26)
        Me.BAceptar.TabIndex = 23
        Me.BAceptar.Text = "Firmar"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Location = New System.Drawing.Point(410, 618)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(90, 26)
        Me.BCancelar.TabIndex = 24
        Me.BCancelar.Text = "Cancelar"
        '
        'FrmFirmarPDF
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(514, 654)
        Me.Controls.Add(Me.LTRutaCertificado)
        Me.Controls.Add(Me.TRutaCertificado)
        Me.Controls.Add(Me.LTPassword)
        Me.Controls.Add(Me.TPassword)
        Me.Controls.Add(Me.LCoMetodo)
        Me.Controls.Add(Me.CoMetodo)
        Me.Controls.Add(Me.LCoAlgoritmo)
        Me.Controls.Add(Me.CoAlgoritmo)
        Me.Controls.Add(Me.LCoAccion)
        Me.Controls.Add(Me.CoAccion)
        Me.Controls.Add(Me.LTRutaImagen)
        Me.Controls.Add(Me.TRutaImagen)
        Me.Controls.Add(Me.ChIncrustarInfo)
        Me.Controls.Add(Me.LTX)
        Me.Controls.Add(Me.TX)
        Me.Controls.Add(Me.LTY)
        Me.Controls.Add(Me.TY)
        Me.Controls.Add(Me.LTW)
        Me.Controls.Add(Me.TW)
        Me.Controls.Add(Me.LTH)
        Me.Controls.Add(Me.TH)
        Me.Controls.Add(Me.LTGiro)
        Me.Controls.Add(Me.TGiro)
        Me.Controls.Add(Me.LTPagina)
        Me.Controls.Add(Me.TPagina)
        Me.Controls.Add(Me.LTDestino)
        Me.Controls.Add(Me.TDestino)
        Me.Controls.Add(Me.ChSobreescribir)
        Me.Controls.Add(Me.LTEmail)
        Me.Controls.Add(Me.TEmail)
        Me.Controls.Add(Me.ChProteger)
        Me.Controls.Add(Me.LTPasswordPropietario)
        Me.Controls.Add(Me.TPasswordPropietario)
        Me.Controls.Add(Me.LTPasswordUsuario)
        Me.Controls.Add(Me.TPasswordUsuario)
        Me.Controls.Add(Me.ChPermitirImprimir)
        Me.Controls.Add(Me.ChPermitirModificar)
        Me.Controls.Add(Me.ChPermitirExtraerDatos)
        Me.Controls.Add(Me.ChPermitirInteractuar)
        Me.Controls.Add(Me.BCertificado)
        Me.Controls.Add(Me.BImagen)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFirmarPDF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Firmar PDF con certificado"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LTRutaCertificado As System.Windows.Forms.Label
    Friend WithEvents TRutaCertificado As System.Windows.Forms.TextBox
    Friend WithEvents LTPassword As System.Windows.Forms.Label
    Friend WithEvents TPassword As System.Windows.Forms.TextBox
    Friend WithEvents LCoMetodo As System.Windows.Forms.Label
    Friend WithEvents CoMetodo As System.Windows.Forms.ComboBox
    Friend WithEvents LCoAlgoritmo As System.Windows.Forms.Label
    Friend WithEvents CoAlgoritmo As System.Windows.Forms.ComboBox
    Friend WithEvents LCoAccion As System.Windows.Forms.Label
    Friend WithEvents CoAccion As System.Windows.Forms.ComboBox
    Friend WithEvents LTRutaImagen As System.Windows.Forms.Label
    Friend WithEvents TRutaImagen As System.Windows.Forms.TextBox
    Friend WithEvents ChIncrustarInfo As System.Windows.Forms.CheckBox
    Friend WithEvents LTX As System.Windows.Forms.Label
    Friend WithEvents TX As System.Windows.Forms.TextBox
    Friend WithEvents LTY As System.Windows.Forms.Label
    Friend WithEvents TY As System.Windows.Forms.TextBox
    Friend WithEvents LTW As System.Windows.Forms.Label
    Friend WithEvents TW As System.Windows.Forms.TextBox
    Friend WithEvents LTH As System.Windows.Forms.Label
    Friend WithEvents TH As System.Windows.Forms.TextBox
    Friend WithEvents LTGiro As System.Windows.Forms.Label
    Friend WithEvents TGiro As System.Windows.Forms.TextBox
    Friend WithEvents LTPagina As System.Windows.Forms.Label
    Friend WithEvents TPagina As System.Windows.Forms.TextBox
    Friend WithEvents LTDestino As System.Windows.Forms.Label
    Friend WithEvents TDestino As System.Windows.Forms.TextBox
    Friend WithEvents ChSobreescribir As System.Windows.Forms.CheckBox
    Friend WithEvents LTEmail As System.Windows.Forms.Label
    Friend WithEvents TEmail As System.Windows.Forms.TextBox
    Friend WithEvents ChProteger As System.Windows.Forms.CheckBox
    Friend WithEvents LTPasswordPropietario As System.Windows.Forms.Label
    Friend WithEvents TPasswordPropietario As System.Windows.Forms.TextBox
    Friend WithEvents LTPasswordUsuario As System.Windows.Forms.Label
    Friend WithEvents TPasswordUsuario As System.Windows.Forms.TextBox
    Friend WithEvents ChPermitirImprimir As System.Windows.Forms.CheckBox
    Friend WithEvents ChPermitirModificar As System.Windows.Forms.CheckBox
    Friend WithEvents ChPermitirExtraerDatos As System.Windows.Forms.CheckBox
    Friend WithEvents ChPermitirInteractuar As System.Windows.Forms.CheckBox
    Friend WithEvents BCertificado As System.Windows.Forms.Button
    Friend WithEvents BImagen As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
