''' <summary>
''' Dialog that collects a source text and its replacement. The Accept button and the F3 key both
''' run one validation routine. On success, that routine copies both texts into the public fields
''' and closes the form with OK, while Cancel closes it with Cancel. The fields are written only on
''' the OK path.
''' </summary>
Public Class FReemplazar
    Public z_Ini As String
    ''' <summary>
    ''' Replacement text, which can be empty if the user confirmed that.
    ''' </summary>
    Public z_Fin As String
    Private Sub BCancelar_Click(sender As System.Object, e As System.EventArgs) Handles BCancelar.Click
        Try
            DialogResult = DialogResult.Cancel
            Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FReemplazar_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' F3 runs the same validation and close as the Accept button.
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Function PulsarAceptar() As Boolean
        ' Nothing converts to False, so every rejected path returns False.
        Dim resp As Boolean = Nothing
        Try
            If TTextoIni.Text = "" Then
                MsgBox("Texto a reemplazar incorrecto")
            ElseIf TTextoFin.Text = TTextoIni.Text Then
                MsgBox("La cadena de caracteres origen y destino es la misma")
            Else
                If TTextoFin.Text = "" Then
                    ' An empty replacement is accepted only after a Yes answer, and No leaves the
                    ' form open with nothing stored.
                    If MsgBox("La cadena de caracteres final está vacía. ¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        resp = False
                        Exit Try
                    End If
                End If
                ' Both fields are assigned before Close, so they already hold the texts when the
                ' OK result is set.
                z_Ini = TTextoIni.Text
                z_Fin = TTextoFin.Text
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                resp = True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return resp
    End Function

    Private Sub FReemplazar_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub
End Class
