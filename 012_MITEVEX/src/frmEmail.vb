Imports Utils
Imports SL.Sistema
Imports SW.Util
Imports SW.Form

''' <summary>
''' Form that composes and sends an email, either through an SmtpClient given to the constructor or
''' through the server settings typed on the form, which are loaded from and saved to Smtp.ini.
''' </summary>
Public Class frmEmail

    ''' <summary>
    ''' Set only by the constructor. When it is not Nothing, Enviar sends through it and ignores the
    ''' server, port, SSL and identity fields of the form.
    ''' </summary>
    Private ClienteSmtp As System.Net.Mail.SmtpClient

#Region "Formulario"
    ''' <summary>
    ''' Saves the form position under the "Email" key, the same key Load passes to
    ''' Posicion.Recuperar. Errors are swallowed so that closing is never blocked.
    ''' </summary>
    Private Sub FEMail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            MITEVEX.Form.Posicion.Guardar(Me, "Email", True, Nothing, Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F3 does the same as the toolbar send button.
    ''' </summary>
    Private Sub FEMail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3 : Enviar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub FEMail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Adds F12 selection handling to the attachments box, then restores the position saved
            ' when the form was last closed.
            MITEVEX.Form.__Eventos.ColocarEventosSeleccionarF12(TArchivos)
            MITEVEX.Form.Posicion.Recuperar(Me, "Email", True)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form with DialogResult.Cancel. It returns False only if closing throws, after the
    ''' error has been shown.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True and closes the form with DialogResult.OK once the send succeeds. On failure it
    ''' shows an error, returns False and leaves the form open. The Finally block resets the cursor
    ''' on every exit path.
    ''' </summary>
    Private Function Enviar() As Boolean
        Try
            Dim MsgError As String
            Dim R As Boolean
            MsgError = ""
            Me.Cursor = Cursors.WaitCursor
            If ClienteSmtp Is Nothing Then
                ' A_Integer turns the port text into a number, for example "587" becomes 587.
                Dim PuertoSmtp As Integer = A_Integer(TSmtpPuerto.Text)
                Dim Usuario As String = ""
                Dim Password As String = ""
                ' Anonymous and default identity both leave the user and password empty. The typed
                ' credentials are used only when neither box is checked.
                If ChSmtpIdAnonimo.Checked = True Then

                Else
                    If Me.ChSmtpIdDefecto.Checked Then
                    Else
                        Usuario = Me.TSmtpUsuario.Text
                        Password = Me.TSmtpPassword.Text
                    End If
                End If
                ' TArchivos.Text goes through as one comma-separated string, in the form built by
                ' BArchivos_Click.
                R = EVROLIN.__Email.__Enviar(Me.TSmtpServidor.Text, TDe.Text, TPara.Text, TAsunto.Text, TCuerpo.Text, TCC.Text, TCCO.Text, TArchivos.Text, False, System.Text.Encoding.Default, False, PuertoSmtp, Me.ChSmtpIdAnonimo.Checked, Usuario, Password, ChSmtpUsarSSL.Checked)
            Else
                R = EVROLIN.__Email.__Enviar(Me.ClienteSmtp, TDe.Text, TPara.Text, TAsunto.Text, TCuerpo.Text, TCC.Text, TCCO.Text, TArchivos.Text, False, System.Text.Encoding.Default, False)
            End If
            If R = True Then
                Me.Cursor = Cursors.Default
                DarMensaje("Envío CORRECTO")
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()

                Return True
            Else
                Me.Cursor = Cursors.Default
                ' A failure with no specific message still gets a generic one, so the user always
                ' sees an error.
                If MsgError = "" Then MsgError = "No se ha podido enviar el email"
                If MsgError <> "" Then
                    MostrarError(New Exception(MsgError), "Error enviando email")
                End If
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "Error enviando email")
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Appends the chosen file and puts a comma only between entries, so "a.pdf" followed by
    ''' "b.txt" gives "a.pdf,b.txt". An empty result from the dialog leaves the list unchanged.
    ''' </summary>
    Private Sub BArchivos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BArchivos.Click
        Dim Ar As String
        Try
            Ar = FormAbrirArchivo("Archivo adjunto", "", "", True)
            If Ar <> "" Then
                If TArchivos.Text <> "" Then
                    TArchivos.Text &= ","
                End If
                TArchivos.Text &= Ar
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Enviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Enviar.Click
        Enviar()
    End Sub

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Cancelar()
    End Sub

    Private Sub ChSmtpIdAnonimo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChSmtpIdAnonimo.CheckedChanged
        Try
            ' Hiding the default-identity box raises its VisibleChanged event. That event runs
            ' ChSmtpIdDefecto_CheckedChanged, which then updates the credentials group.
            ChSmtpIdDefecto.Visible = Not ChSmtpIdAnonimo.Checked
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The credentials group is visible only when neither anonymous nor default identity is
    ''' checked. The handler also listens to VisibleChanged so that it reacts to the anonymous box.
    ''' </summary>
    Private Sub ChSmtpIdDefecto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChSmtpIdDefecto.VisibleChanged, ChSmtpIdDefecto.CheckedChanged
        Try
            If ChSmtpIdAnonimo.Checked Then
                GrSmtpIdenitificacion.Visible = False
            ElseIf ChSmtpIdDefecto.Checked Then
                GrSmtpIdenitificacion.Visible = False
            Else
                GrSmtpIdenitificacion.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The order of steps matters here. The fields are filled first. LeerConfiguracion may then set
    ''' TSmtpEmail, whose TextChanged handler copies it into TDe. Finally an explicit De overrides
    ''' that value.
    ''' </summary>
    Public Sub New(Optional ByVal Para As String = "", Optional ByVal CC As String = "", Optional ByVal CCO As String = "", Optional ByVal Asunto As String = "", Optional ByVal Cuerpo As String = "", Optional ByVal Adjuntos As String = "", Optional ByVal SmtpCliente As System.Net.Mail.SmtpClient = Nothing, Optional ByVal De As String = "", Optional ByVal SmtpEnabled As Boolean = False)
        InitializeComponent()
        Me.TPara.Text = Para
        Me.TCC.Text = CC
        Me.TCCO.Text = CCO
        Me.TAsunto.Text = Asunto
        Me.TCuerpo.Text = Cuerpo
        Me.TArchivos.Text = Adjuntos
        Me.ClienteSmtp = SmtpCliente
        LeerConfiguracion()
        If De <> "" Then TDe.Text = De
        If Not ClienteSmtp Is Nothing Then
            TDe.Enabled = True
            ' With a supplied client, the tab page at index 1 is removed, because none of its SMTP
            ' fields are used for sending.
            TabC.TabPages.RemoveAt(1)
        End If
        ' When the file supplied a server, SmtpEnabled decides whether the SMTP group can be
        ' edited. Lde_Click can still enable it later.
        If TSmtpServidor.Text <> "" Then
            GrSmtp.Enabled = SmtpEnabled
        End If
    End Sub

    ''' <summary>
    ''' Reads the file line by line. Lines are used only once a [SMTP] header has appeared, and both
    ''' the header and the keys are matched without regard to case. A missing file changes nothing
    ''' and returns True.
    ''' </summary>
    Private Function LeerConfiguracion() As Boolean
        Try
            Dim FicheroConfig As String = ArchivoConfig()
            Dim Contenido As String
            If IO.File.Exists(FicheroConfig) Then
                Contenido = EVROLIN.Sistema.Archivo.LeerTodo(FicheroConfig, Nothing)
                ' CRLF is normalised to LF so that files with either line ending split the same
                ' way.
                Contenido = Contenido.Replace(vbCrLf, vbLf)
                Dim L() As String = Contenido.Split(Chr(10))
                Dim Item, IniName As String
                Dim Tit As String = ""
                For Each Linea As String In L
                    Linea = Linea.Trim
                    IniName = Linea.ToUpper
                    If IniName = "[SMTP]" Then
                        Tit = "SMTP"
                    ElseIf Tit = "SMTP" Then
                        If Linea <> "" Then
                            Item = EVROLIN.Datos.VCad(Linea, "=")
                            Select Case Item.ToUpper
                                Case "EMAIL" : TSmtpEmail.Text = Linea
                                Case "SERVER" : TSmtpServidor.Text = Linea
                                Case "PORT" : TSmtpPuerto.Text = Linea
                                Case "SSL" : ChSmtpUsarSSL.Checked = A_Boolean(Linea)
                                Case "ANONYMOUS" : ChSmtpIdAnonimo.Checked = A_Boolean(Linea)
                                Case "DEFAULT_ID" : ChSmtpIdDefecto.Checked = A_Boolean(Linea)
                                Case "USER" : TSmtpUsuario.Text = Linea
                                ' The password is stored enciphered by __CifrarTexto with the same
                                ' second argument, 7, used in BSmtpGuardar_Click. Both calls must
                                ' keep matching values.
                                Case "PASSWORD" : TSmtpPassword.Text = EVROLIN.Datos.__Cifrado.__DescifrarTexto(Linea, 7)
                            End Select
                        End If
                    End If
                Next
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills in server smtp.gmail.com, port 587, SSL on and typed credentials, but only after the
    ''' user confirms.
    ''' </summary>
    Private Sub BSmtpGmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSmtpGmail.Click
        Try
            If MsgBox("¿Desea colocar la configuración típica de Gmail?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                TSmtpServidor.Text = "smtp.gmail.com"
                TSmtpPuerto.Text = "587"
                ChSmtpIdAnonimo.Checked = False
                ChSmtpIdDefecto.Checked = False
                ChSmtpUsarSSL.Checked = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The same path is read by LeerConfiguracion and written by BSmtpGuardar_Click.
    ''' </summary>
    Private Function ArchivoConfig() As String
        Dim Carpeta As String = EVROLIN.Sistema.Carpeta.datosUsuario
        Return Carpeta & "\Smtp.ini"
    End Function

    Private Sub BSmtpGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSmtpGuardar.Click
        Try
            Dim ArchivoIni As String = ArchivoConfig()
            ' The lowercase "[smtp]" header still matches on reading, because LeerConfiguracion
            ' uppercases each line before comparing.
            Dim Ini As String = "[smtp]"
            Ini &= vbCrLf & "Email=" & TSmtpEmail.Text
            Ini &= vbCrLf & "Server=" & TSmtpServidor.Text
            Ini &= vbCrLf & "Port=" & TSmtpPuerto.Text
            ' In VB, True converts to -1, so negating and taking the absolute value gives True as
            ' "1" and False as "0". A_Boolean reads these back.
            Ini &= vbCrLf & "SSL=" & Math.Abs(-ChSmtpUsarSSL.Checked).ToString
            ' Only the active identity mode is written. User and password are saved only when
            ' neither anonymous nor default identity is checked.
            If ChSmtpIdAnonimo.Checked Then
                Ini &= vbCrLf & "Anonymous=1"
            ElseIf ChSmtpIdDefecto.Checked Then
                Ini &= vbCrLf & "Default_ID=1"
            Else
                Ini &= vbCrLf & "User=" & Me.TSmtpUsuario.Text
                Ini &= vbCrLf & "Password=" & EVROLIN.Datos.__Cifrado.__CifrarTexto(Me.TSmtpPassword.Text, 7)
            End If
            EVROLIN.Sistema.Archivo.GrabarTexto(ArchivoIni, Ini, False, Nothing)
            MsgBox("Se ha grabado la configuración!")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The sender field follows every change to the configured email, including the one made while
    ''' the configuration is read.
    ''' </summary>
    Private Sub TSmtpEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSmtpEmail.TextChanged
        Try
            TDe.Text = TSmtpEmail.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the sender label unlocks the sender field and the SMTP group, overriding what the
    ''' constructor set.
    ''' </summary>
    Private Sub Lde_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lde.Click
        Try
            TDe.Enabled = True
            GrSmtp.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TDe_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TDe.Leave
        Try
            ' The email is copied back only when it differs, which avoids a TextChanged round trip
            ' that would rewrite TDe with the same text.
            If TSmtpEmail.Text <> TDe.Text Then
                TSmtpEmail.Text = TDe.Text
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
