<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmail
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_Enviar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton
        Me.GrDestinatarios = New System.Windows.Forms.GroupBox
        Me.TCCO = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TCC = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TPara = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GrServidor = New System.Windows.Forms.GroupBox
        Me.TDe = New System.Windows.Forms.TextBox
        Me.Lde = New System.Windows.Forms.Label
        Me.TSmtpServidor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GrMensaje = New System.Windows.Forms.GroupBox
        Me.TCuerpo = New System.Windows.Forms.TextBox
        Me.TArchivos = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TAsunto = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.BArchivos = New System.Windows.Forms.Button
        Me.TabC = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GrSmtp = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TSmtpEmail = New System.Windows.Forms.TextBox
        Me.BSmtpGmail = New System.Windows.Forms.Button
        Me.BSmtpGuardar = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ChSmtpUsarSSL = New System.Windows.Forms.CheckBox
        Me.ChSmtpIdDefecto = New System.Windows.Forms.CheckBox
        Me.ChSmtpIdAnonimo = New System.Windows.Forms.CheckBox
        Me.GrSmtpIdenitificacion = New System.Windows.Forms.GroupBox
        Me.TSmtpPassword = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TSmtpUsuario = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TSmtpPuerto = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        Me.GrDestinatarios.SuspendLayout()
        Me.GrServidor.SuspendLayout()
        Me.GrMensaje.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GrSmtp.SuspendLayout()
        Me.GrSmtpIdenitificacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Enviar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(611, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Enviar
        '
        Me.TSB_Enviar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Enviar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Enviar.Name = "TSB_Enviar"
        Me.TSB_Enviar.Size = New System.Drawing.Size(82, 22)
        Me.TSB_Enviar.Text = "(F3) &Enviar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar_16
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'GrDestinatarios
        '
        Me.GrDestinatarios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDestinatarios.Controls.Add(Me.TCCO)
        Me.GrDestinatarios.Controls.Add(Me.Label4)
        Me.GrDestinatarios.Controls.Add(Me.TCC)
        Me.GrDestinatarios.Controls.Add(Me.Label3)
        Me.GrDestinatarios.Controls.Add(Me.TPara)
        Me.GrDestinatarios.Controls.Add(Me.Label2)
        Me.GrDestinatarios.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrDestinatarios.Location = New System.Drawing.Point(6, 56)
        Me.GrDestinatarios.Name = "GrDestinatarios"
        Me.GrDestinatarios.Size = New System.Drawing.Size(567, 92)
        Me.GrDestinatarios.TabIndex = 1
        Me.GrDestinatarios.TabStop = False
        Me.GrDestinatarios.Text = "Destinatario"
        '
        'TCCO
        '
        Me.TCCO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCCO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCCO.Location = New System.Drawing.Point(68, 64)
        Me.TCCO.Name = "TCCO"
        Me.TCCO.Size = New System.Drawing.Size(491, 20)
        Me.TCCO.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "CCO"
        '
        'TCC
        '
        Me.TCC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCC.Location = New System.Drawing.Point(68, 40)
        Me.TCC.Name = "TCC"
        Me.TCC.Size = New System.Drawing.Size(491, 20)
        Me.TCC.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CC"
        '
        'TPara
        '
        Me.TPara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPara.Location = New System.Drawing.Point(68, 16)
        Me.TPara.Name = "TPara"
        Me.TPara.Size = New System.Drawing.Size(491, 20)
        Me.TPara.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Para"
        '
        'GrServidor
        '
        Me.GrServidor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrServidor.Controls.Add(Me.TDe)
        Me.GrServidor.Controls.Add(Me.Lde)
        Me.GrServidor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrServidor.Location = New System.Drawing.Point(6, 6)
        Me.GrServidor.Name = "GrServidor"
        Me.GrServidor.Size = New System.Drawing.Size(567, 44)
        Me.GrServidor.TabIndex = 0
        Me.GrServidor.TabStop = False
        Me.GrServidor.Text = "Remitente"
        '
        'TDe
        '
        Me.TDe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDe.Enabled = False
        Me.TDe.Location = New System.Drawing.Point(68, 16)
        Me.TDe.Name = "TDe"
        Me.TDe.Size = New System.Drawing.Size(491, 20)
        Me.TDe.TabIndex = 1
        '
        'Lde
        '
        Me.Lde.AutoSize = True
        Me.Lde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lde.Location = New System.Drawing.Point(12, 20)
        Me.Lde.Name = "Lde"
        Me.Lde.Size = New System.Drawing.Size(21, 13)
        Me.Lde.TabIndex = 0
        Me.Lde.Text = "De"
        '
        'TSmtpServidor
        '
        Me.TSmtpServidor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSmtpServidor.Location = New System.Drawing.Point(64, 81)
        Me.TSmtpServidor.Name = "TSmtpServidor"
        Me.TSmtpServidor.Size = New System.Drawing.Size(189, 20)
        Me.TSmtpServidor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Servidor"
        '
        'GrMensaje
        '
        Me.GrMensaje.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrMensaje.Controls.Add(Me.TCuerpo)
        Me.GrMensaje.Controls.Add(Me.TArchivos)
        Me.GrMensaje.Controls.Add(Me.Label6)
        Me.GrMensaje.Controls.Add(Me.TAsunto)
        Me.GrMensaje.Controls.Add(Me.Label5)
        Me.GrMensaje.Controls.Add(Me.BArchivos)
        Me.GrMensaje.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrMensaje.Location = New System.Drawing.Point(6, 154)
        Me.GrMensaje.Name = "GrMensaje"
        Me.GrMensaje.Size = New System.Drawing.Size(567, 204)
        Me.GrMensaje.TabIndex = 2
        Me.GrMensaje.TabStop = False
        Me.GrMensaje.Text = "Mensaje"
        '
        'TCuerpo
        '
        Me.TCuerpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCuerpo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCuerpo.Location = New System.Drawing.Point(8, 68)
        Me.TCuerpo.Multiline = True
        Me.TCuerpo.Name = "TCuerpo"
        Me.TCuerpo.Size = New System.Drawing.Size(551, 128)
        Me.TCuerpo.TabIndex = 5
        '
        'TArchivos
        '
        Me.TArchivos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TArchivos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TArchivos.Location = New System.Drawing.Point(68, 44)
        Me.TArchivos.Name = "TArchivos"
        Me.TArchivos.Size = New System.Drawing.Size(456, 20)
        Me.TArchivos.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Archivos"
        '
        'TAsunto
        '
        Me.TAsunto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAsunto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TAsunto.Location = New System.Drawing.Point(68, 20)
        Me.TAsunto.Name = "TAsunto"
        Me.TAsunto.Size = New System.Drawing.Size(491, 20)
        Me.TAsunto.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Asunto"
        '
        'BArchivos
        '
        Me.BArchivos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BArchivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BArchivos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArchivos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BArchivos.Location = New System.Drawing.Point(526, 44)
        Me.BArchivos.Name = "BArchivos"
        Me.BArchivos.Size = New System.Drawing.Size(33, 20)
        Me.BArchivos.TabIndex = 4
        Me.BArchivos.TabStop = False
        Me.BArchivos.Text = "..."
        Me.BArchivos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Location = New System.Drawing.Point(12, 28)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(587, 390)
        Me.TabC.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GrServidor)
        Me.TabPage1.Controls.Add(Me.GrMensaje)
        Me.TabPage1.Controls.Add(Me.GrDestinatarios)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(579, 364)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Email"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GrSmtp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(579, 364)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Servidor SMTP"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GrSmtp
        '
        Me.GrSmtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrSmtp.Controls.Add(Me.Label14)
        Me.GrSmtp.Controls.Add(Me.TSmtpEmail)
        Me.GrSmtp.Controls.Add(Me.BSmtpGmail)
        Me.GrSmtp.Controls.Add(Me.BSmtpGuardar)
        Me.GrSmtp.Controls.Add(Me.Label13)
        Me.GrSmtp.Controls.Add(Me.Label12)
        Me.GrSmtp.Controls.Add(Me.Label11)
        Me.GrSmtp.Controls.Add(Me.ChSmtpUsarSSL)
        Me.GrSmtp.Controls.Add(Me.ChSmtpIdDefecto)
        Me.GrSmtp.Controls.Add(Me.ChSmtpIdAnonimo)
        Me.GrSmtp.Controls.Add(Me.GrSmtpIdenitificacion)
        Me.GrSmtp.Controls.Add(Me.TSmtpPuerto)
        Me.GrSmtp.Controls.Add(Me.Label8)
        Me.GrSmtp.Controls.Add(Me.TSmtpServidor)
        Me.GrSmtp.Controls.Add(Me.Label1)
        Me.GrSmtp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrSmtp.Location = New System.Drawing.Point(6, 5)
        Me.GrSmtp.Name = "GrSmtp"
        Me.GrSmtp.Size = New System.Drawing.Size(567, 257)
        Me.GrSmtp.TabIndex = 0
        Me.GrSmtp.TabStop = False
        Me.GrSmtp.Text = "Datos del servidor SMTP"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(11, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Email"
        '
        'TSmtpEmail
        '
        Me.TSmtpEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSmtpEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSmtpEmail.Location = New System.Drawing.Point(64, 55)
        Me.TSmtpEmail.Name = "TSmtpEmail"
        Me.TSmtpEmail.Size = New System.Drawing.Size(482, 20)
        Me.TSmtpEmail.TabIndex = 1
        '
        'BSmtpGmail
        '
        Me.BSmtpGmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSmtpGmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSmtpGmail.Location = New System.Drawing.Point(489, 19)
        Me.BSmtpGmail.Name = "BSmtpGmail"
        Me.BSmtpGmail.Size = New System.Drawing.Size(57, 23)
        Me.BSmtpGmail.TabIndex = 13
        Me.BSmtpGmail.Text = "Gmail"
        Me.BSmtpGmail.UseVisualStyleBackColor = True
        '
        'BSmtpGuardar
        '
        Me.BSmtpGuardar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSmtpGuardar.Location = New System.Drawing.Point(9, 19)
        Me.BSmtpGuardar.Name = "BSmtpGuardar"
        Me.BSmtpGuardar.Size = New System.Drawing.Size(75, 23)
        Me.BSmtpGuardar.TabIndex = 12
        Me.BSmtpGuardar.Text = "Guardar"
        Me.BSmtpGuardar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(259, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(202, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Dirección IP o nombre del servidor SMTP"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(177, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(224, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Dejar en blanco para usar puertos por defecto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(177, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(117, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Habituales: 25,465,587"
        '
        'ChSmtpUsarSSL
        '
        Me.ChSmtpUsarSSL.AutoSize = True
        Me.ChSmtpUsarSSL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSmtpUsarSSL.Location = New System.Drawing.Point(14, 205)
        Me.ChSmtpUsarSSL.Name = "ChSmtpUsarSSL"
        Me.ChSmtpUsarSSL.Size = New System.Drawing.Size(71, 17)
        Me.ChSmtpUsarSSL.TabIndex = 9
        Me.ChSmtpUsarSSL.Text = "Usar SSL"
        Me.ChSmtpUsarSSL.UseVisualStyleBackColor = True
        '
        'ChSmtpIdDefecto
        '
        Me.ChSmtpIdDefecto.AutoSize = True
        Me.ChSmtpIdDefecto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSmtpIdDefecto.Location = New System.Drawing.Point(14, 182)
        Me.ChSmtpIdDefecto.Name = "ChSmtpIdDefecto"
        Me.ChSmtpIdDefecto.Size = New System.Drawing.Size(214, 17)
        Me.ChSmtpIdDefecto.TabIndex = 8
        Me.ChSmtpIdDefecto.Text = "Usar identificación de la red por defecto"
        Me.ChSmtpIdDefecto.UseVisualStyleBackColor = True
        '
        'ChSmtpIdAnonimo
        '
        Me.ChSmtpIdAnonimo.AutoSize = True
        Me.ChSmtpIdAnonimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSmtpIdAnonimo.Location = New System.Drawing.Point(14, 159)
        Me.ChSmtpIdAnonimo.Name = "ChSmtpIdAnonimo"
        Me.ChSmtpIdAnonimo.Size = New System.Drawing.Size(132, 17)
        Me.ChSmtpIdAnonimo.TabIndex = 7
        Me.ChSmtpIdAnonimo.Text = "Identificación anónima"
        Me.ChSmtpIdAnonimo.UseVisualStyleBackColor = True
        '
        'GrSmtpIdenitificacion
        '
        Me.GrSmtpIdenitificacion.Controls.Add(Me.TSmtpPassword)
        Me.GrSmtpIdenitificacion.Controls.Add(Me.Label10)
        Me.GrSmtpIdenitificacion.Controls.Add(Me.TSmtpUsuario)
        Me.GrSmtpIdenitificacion.Controls.Add(Me.Label9)
        Me.GrSmtpIdenitificacion.Location = New System.Drawing.Point(257, 152)
        Me.GrSmtpIdenitificacion.Name = "GrSmtpIdenitificacion"
        Me.GrSmtpIdenitificacion.Size = New System.Drawing.Size(234, 97)
        Me.GrSmtpIdenitificacion.TabIndex = 10
        Me.GrSmtpIdenitificacion.TabStop = False
        Me.GrSmtpIdenitificacion.Text = "Identificación del servidor SMTP"
        '
        'TSmtpPassword
        '
        Me.TSmtpPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSmtpPassword.Location = New System.Drawing.Point(81, 55)
        Me.TSmtpPassword.Name = "TSmtpPassword"
        Me.TSmtpPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TSmtpPassword.Size = New System.Drawing.Size(138, 20)
        Me.TSmtpPassword.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(11, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Contraseña"
        '
        'TSmtpUsuario
        '
        Me.TSmtpUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSmtpUsuario.Location = New System.Drawing.Point(81, 29)
        Me.TSmtpUsuario.Name = "TSmtpUsuario"
        Me.TSmtpUsuario.Size = New System.Drawing.Size(138, 20)
        Me.TSmtpUsuario.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(11, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Usuario"
        '
        'TSmtpPuerto
        '
        Me.TSmtpPuerto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSmtpPuerto.Location = New System.Drawing.Point(64, 106)
        Me.TSmtpPuerto.Name = "TSmtpPuerto"
        Me.TSmtpPuerto.Size = New System.Drawing.Size(96, 20)
        Me.TSmtpPuerto.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(11, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Puerto"
        '
        'frmEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(611, 430)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enviar correo electrónico"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrDestinatarios.ResumeLayout(False)
        Me.GrDestinatarios.PerformLayout()
        Me.GrServidor.ResumeLayout(False)
        Me.GrServidor.PerformLayout()
        Me.GrMensaje.ResumeLayout(False)
        Me.GrMensaje.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GrSmtp.ResumeLayout(False)
        Me.GrSmtp.PerformLayout()
        Me.GrSmtpIdenitificacion.ResumeLayout(False)
        Me.GrSmtpIdenitificacion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Enviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GrDestinatarios As System.Windows.Forms.GroupBox
    Friend WithEvents TCCO As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TCC As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TPara As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GrServidor As System.Windows.Forms.GroupBox
    Friend WithEvents TDe As System.Windows.Forms.TextBox
    Friend WithEvents Lde As System.Windows.Forms.Label
    Friend WithEvents TSmtpServidor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GrMensaje As System.Windows.Forms.GroupBox
    Friend WithEvents TCuerpo As System.Windows.Forms.TextBox
    Friend WithEvents TArchivos As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TAsunto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BArchivos As System.Windows.Forms.Button
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GrSmtp As System.Windows.Forms.GroupBox
    Friend WithEvents TSmtpPuerto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ChSmtpIdDefecto As System.Windows.Forms.CheckBox
    Friend WithEvents ChSmtpIdAnonimo As System.Windows.Forms.CheckBox
    Friend WithEvents GrSmtpIdenitificacion As System.Windows.Forms.GroupBox
    Friend WithEvents TSmtpPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TSmtpUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ChSmtpUsarSSL As System.Windows.Forms.CheckBox
    Friend WithEvents BSmtpGuardar As System.Windows.Forms.Button
    Friend WithEvents BSmtpGmail As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TSmtpEmail As System.Windows.Forms.TextBox
End Class
