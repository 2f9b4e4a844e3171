''' <summary>
''' A dialog that either asks for a user name and password, or sets a new password or 8-digit PIN
''' for a given user, depending on z_Accion. The caller sets z_Accion, and z_Usuario for the restore
''' modes, before showing the form; Load then adapts labels and fields to that mode. F3, the accept
''' button, or Enter in the password field while asking for credentials all run PulsarAceptar. It
''' validates the input, copies the result into the public fields and closes with DialogResult OK.
''' Cancel closes with DialogResult Cancel.
''' </summary>
Friend Class FUsuarioPassword

    ''' <summary>
    ''' Input in the restore modes, shown in a disabled box; in credential mode it receives the
    ''' typed user name once the dialog is accepted.
    ''' </summary>
    Public z_Usuario As String
    ''' <summary>
    ''' Output only: written with the accepted password or PIN just before the form closes with OK.
    ''' </summary>
    Public z_Password As String

    Public Enum Acciones
        RestaurarPassword
        RestaurarPin
        PreguntarUsuarioPassword
    End Enum
    ''' <summary>
    ''' Mode used when the caller sets none.
    ''' </summary>
    Public z_Accion As Acciones = Acciones.RestaurarPassword

    Private Sub FUsuarioPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                Call PulsarAceptar()
        End Select
    End Sub

    Private Sub FUsuarioPassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Select Case z_Accion
                Case Acciones.PreguntarUsuarioPassword
                    Me.Text = "Autentificación"
                    LConfirmar.Visible = False
                    TConfirmar.Visible = False
                    TUsuario.Enabled = True
                Case Acciones.RestaurarPassword, Acciones.RestaurarPin
                    ' Close does not leave this method, so the setup below and the final TUsuario
                    ' assignment still run.
                    If z_Usuario = "" Then
                        MsgBox("Usuario no definido")
                        Me.Close()
                    End If
                    LConfirmar.Visible = True
                    TConfirmar.Visible = True
                    TUsuario.Enabled = False
                    ' Password mode keeps the labels set in the designer; only PIN mode relabels
                    ' them.
                    If z_Accion = Acciones.RestaurarPin Then
                        LPassword.Text = "PIN (8 dígitos)"
                        LConfirmar.Text = "Confirmar PIN"
                    End If
                Case Else
                    MsgBox("Acción incorrecta")
                    Me.Close()
            End Select
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        ' Outside the Try, so it runs after every branch, even when an error was shown.
        TUsuario.Text = z_Usuario
    End Sub

    Private Sub TPassword_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPassword.Enter
        TPassword.SelectAll()
    End Sub

    Private Sub TConfirmar_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TConfirmar.Enter
        TConfirmar.SelectAll()
    End Sub

    Private Function PulsarAceptar() As Boolean
        ' These locals shadow the public fields, which are written through Me only on success, so
        ' a rejected attempt leaves the caller's values untouched.
        Dim z_Usuario As String
        Dim z_Password As String

        Try
            z_Usuario = TUsuario.Text
            z_Password = TPassword.Text
            Select Case z_Accion
                Case Acciones.RestaurarPin, Acciones.RestaurarPassword
                    ' Checks run in order: empty value, then mismatch with the confirmation, then
                    ' the PIN format. Each failure sets the message in LInfo and jumps to
                    ' FalloPassword.
                    If z_Password = "" Then
                        If z_Accion = Acciones.RestaurarPassword Then
                            LInfo.Text = "La contraseña no puede estar vacía"
                        ElseIf z_Accion = Acciones.RestaurarPin Then
                            LInfo.Text = "El PIN no puede estar vacío"
                        End If
                        GoTo FalloPassword
                    ElseIf z_Password <> TConfirmar.Text Then
                        If z_Accion = Acciones.RestaurarPassword Then
                            LInfo.Text = "La contraseña y la confirmación no coinciden"
                        ElseIf z_Accion = Acciones.RestaurarPin Then
                            LInfo.Text = "El PIN y la confirmación no coinciden"
                        End If
                        GoTo FalloPassword
                    ElseIf z_Accion = Acciones.RestaurarPin AndAlso (z_Password.Length <> 8 OrElse Not System.Text.RegularExpressions.Regex.IsMatch(z_Password, "\A[0-9]{8}\z")) Then
                        LInfo.Text = "El PIN debe tener 8 dígitos"
                        GoTo FalloPassword
                    End If

                    Me.z_Password = z_Password
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                    Return True

' Reached only through GoTo, because success returns above. The form shakes and plays the error
' sound, then execution falls out of the Select to Return False.
FalloPassword:
                    MITEVEX.Form.Control.Agitar(Me, 20, 10, 40)
                    EVROLIN.Sistema.Sonido.SonidoError()
                Case Acciones.PreguntarUsuarioPassword
                    ' Only the user name is required here; an empty password is accepted, and a
                    ' missing name gets a message without the shake.
                    If z_Usuario = "" Then
                        LInfo.Text = "Debe indicar el usuario"
                    Else
                        Me.z_Usuario = z_Usuario
                        Me.z_Password = z_Password
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                        Return True
                    End If
            End Select
            Return False
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shared by both secret fields. In password mode Enter moves on with a Tab instead of
    ''' accepting; in credential mode it accepts; in PIN mode the key is left alone.
    ''' </summary>
    Private Sub TPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TPassword.KeyDown, TConfirmar.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Select Case z_Accion
                    Case Acciones.RestaurarPassword
                        SendKeys.Send("{TAB}")
                        e.Handled = True
                    Case Acciones.PreguntarUsuarioPassword
                        Call PulsarAceptar()
                End Select
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TPassword.Click
        TPassword.SelectAll()
    End Sub

    Private Sub TConfirmar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TConfirmar.Click
        TConfirmar.SelectAll()
    End Sub

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Call PulsarCancelar()
    End Sub

    ''' <summary>
    ''' Returns False only if closing throws.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        Call PulsarAceptar()
    End Sub

    Private Sub TUsuario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TUsuario.KeyDown
        MITEVEX.Form.__Eventos.KeyDown_TabConEnter(e)
    End Sub

End Class
