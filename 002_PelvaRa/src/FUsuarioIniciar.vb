''' <summary>
''' Pide usuario y contraseña. Usuario.PantallaPreguntarUsuario la abre con z_Usu; al aceptar se
''' escriben z_Usu.u y z_Usu.Password y el llamador comprueba PasswordCorrecta.
''' </summary>
Friend Class FUsuarioIniciar

    ''' <summary>
    ''' Set by the caller before the form is shown. Load reads DescripcionAplicacion and u from it,
    ''' and accepting writes u and Password back into this same object, so the caller reads the
    ''' answer from its own reference.
    ''' </summary>
    Public z_Usu As Usuario

    Private Sub FUsuarioIniciar_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            If z_Usu.DescripcionAplicacion <> "" Then Me.Text = z_Usu.DescripcionAplicacion
            TUsuario.Text = z_Usu.u
            ' With a user name already filled in, focus goes straight to the password box.
            If TUsuario.Text <> "" Then TPassword.Select()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FUsuarioIniciar_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3, Keys.Enter
                PulsarAceptar()
            Case Keys.Escape
                PulsarCancelar()
        End Select
    End Sub

    Private Sub TSB_Aceptar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub TSB_Cancelar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            ' A blank user keeps the dialog open with a message and leaves DialogResult unset. An
            ' empty password is accepted.
            If TUsuario.Text.Trim = "" Then
                LInfo.Text = "Indique el usuario"
                Return False
            End If
            ' The user name is stored trimmed, but the password is stored exactly as typed, spaces
            ' included.
            z_Usu.u = TUsuario.Text.Trim
            z_Usu.Password = TPassword.Text
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function PulsarCancelar() As Boolean
        ' Cancel leaves z_Usu untouched, so the caller must check DialogResult before reading it.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
        Return True
    End Function

End Class
