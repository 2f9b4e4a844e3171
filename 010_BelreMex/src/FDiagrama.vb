' Dialog form that adds three columns to the StrGr grid on load and closes with OK or Cancel from
' the toolbar buttons, with F3 as a shortcut for OK.
Option Explicit On
Option Strict On

Public Class FDiagrama

    Private Sub FDiagrama_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try

            ' Any exception here is swallowed, so a failed shortcut does nothing visible.
            Select Case e.KeyCode
                Case Keys.F3 : Call PulsarAceptar()
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FDiagrama_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The first argument of each call is the column name, which differs from the header
            ' text for the second and third columns.
            Call StrGr.DataGr.Columns.Add("Punto", "Punto")
            Call StrGr.DataGr.Columns.Add("Tension", "σ/fy")
            Call StrGr.DataGr.Columns.Add("Eps", "ε")

        Catch ex As Exception

        End Try
    End Sub
    Private Function PulsarAceptar() As Boolean
        Try

            ' DialogResult is set before Close so a ShowDialog caller sees it; if either step
            ' throws, the error is shown and the function returns False.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Call Me.Close()

            Return True

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function PulsarCancelar() As Boolean
        Try

            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Call Me.Close()

            Return True

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        Call PulsarAceptar()
    End Sub
    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        Call PulsarCancelar()
    End Sub

End Class
