' Dialog for editing one scale value. It shows Estr.VA.EscalaX and, on accept, writes the value to
' both EscalaX and EscalaZ. The caller must assign Estr before the form loads. After closing,
' Cancelado is True only when the Cancel button was used, because Load clears it and accept leaves
' it False.
Imports MITEVEX
Imports TallaVik
Public Class FEscala
    '-------------------------------------------------
    Public Estr As ClEstructura
    Public Cancelado As Boolean
    '-------------------------------------------------
    Private Sub FEscala_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            TEscala.Focus()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub FEscala_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    ' F3 runs the same accept path as the button, and any exception raised here is
                    ' ignored without a message.
                    b_ok_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FEscala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Estr.Sesion.Idioma = 1 Then Traduce(Me, True)
            TEscala.Text = Format(Estr.VA.EscalaX, "")
            ' Cancelado is cleared on every load, so a form that is shown again does not keep an
            ' earlier cancel.
            Cancelado = False
            If Estr.Ud_Longitud <> "" Then
                ' Replaces the placeholder "ud longitud" in the label with the structure's length
                ' unit. If the unit is empty, the label keeps the placeholder.
                l_l.Text = l_l.Text.Replace("ud longitud", Estr.Ud_Longitud)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Try
            Cancelado = True
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TEscala_KeyDown(sender As Object, e As KeyEventArgs) Handles TEscala.KeyDown
        Try
            ' Enter (key code 13) moves focus to the accept button instead of accepting at once,
            ' so Leave runs first and can correct the value.
            If e.KeyCode = 13 Then BAceptar.Focus()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TEscala_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TEscala.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub TEscala_Leave(sender As Object, e As EventArgs) Handles TEscala.Leave
        Try
            ' Any text that reads as zero or less is replaced with 1000 when focus leaves, so
            ' accept normally receives a positive scale.
            If TEscala.Text.A_Double(False) <= 0 Then
                TEscala.Text = "1000"
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub b_ok_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            Dim e_l As Double = TEscala.Text.A_Double(False)
            If e_l > 0 Then
                ' Una sola escala para los dos ejes de la pantalla, como en ZoomTodo.
                Estr.VA.EscalaX = e_l
                Estr.VA.EscalaZ = e_l
                Me.Close()
            Else
                ' When the input is not positive, nothing is written and the form stays open.
                MsgBox("Escala incorrecta")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
