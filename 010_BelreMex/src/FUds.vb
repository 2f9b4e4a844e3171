''' <summary>
''' Dialog for choosing a force unit and a length unit. The caller fills z_UdFza and z_UdLong before
''' showing it, and Load copies them into the two text boxes. Accepting, by the toolbar button or
''' F3, runs PulsarAceptar. It rejects a blank unit, or one for which EHE08.CalculaUnidades returns
''' 0, by showing a message in LInfo and focusing that box. Otherwise it writes the box texts back
''' to the fields and closes with OK. Cancel closes without touching the fields, so they keep the
''' caller's values.
''' </summary>
Public Class FUds

    'Datos devueltos
    Public z_UdFza As String 'Ud de fuerza Ej: kN, Tn, Kp, lb
    Public z_UdLong As String ' Ud de longitud Ej: m, cm, mm, ft, in, ...


    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Try

            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            If TUdFza.Text.Trim = "" Then
                ' Any UI culture whose name starts with "en", such as en-US, gets the English
                ' message; every other culture gets the Spanish one.
                If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                    LInfo.Text = "Incorrect forces unit"
                Else
                    LInfo.Text = "Ud de fuerza incorrecta"
                End If
                TUdFza.Focus()
                Exit Function
            End If
            If TUdLong.Text.Trim = "" Then
                If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                    LInfo.Text = "Incorrect length unit"
                Else
                    LInfo.Text = "Ud de longitud incorrecta"
                End If
                TUdLong.Focus()
                Exit Function
            End If
            ' The force unit is tested by a trial conversion of the value 1 against kN, and a
            ' result of 0 is taken to mean the unit is not recognised; the length test below does
            ' the same against m.
            If EHE08.CalculaUnidades(EHE08.TiposUnidades.Fuerza, 1, TUdFza.Text, "kN") = 0 Then
                If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                    LInfo.Text = "Incorrect forces unit"
                Else
                    LInfo.Text = "Ud de fuerza incorrecta"
                End If
                TUdFza.Focus()
                Exit Function
            End If
            If EHE08.CalculaUnidades(EHE08.TiposUnidades.Longitud, 1, TUdLong.Text, "m") = 0 Then
                If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                    LInfo.Text = "Incorrect length unit"
                Else
                    LInfo.Text = "Ud de longitud incorrecta"
                End If
                TUdLong.Focus()
                Exit Function
            End If


            ' The fields receive the text as typed, untrimmed; the Trim calls above serve only the
            ' blank checks.
            z_UdFza = TUdFza.Text
            z_UdLong = TUdLong.Text

            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub FUds_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FUds_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try

            TUdFza.Text = Me.z_UdFza
            TUdLong.Text = Me.z_UdLong


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub


    Private Sub TUdFza_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUdFza.TextChanged
        ' Clears the error message as soon as the user edits this box.
        LInfo.Text = ""
    End Sub

    Private Sub TUdLong_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUdLong.TextChanged
        ' Same clearing for the length box.
        LInfo.Text = ""
    End Sub
End Class
