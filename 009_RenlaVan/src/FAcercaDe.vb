''' <summary>
''' About dialog that, on load, fills its labels with the activation state, the licence name and
''' company from configuration, and the version, then disables the licence-manager button. The mail
''' and web labels pass their own text to the shell or the browser and ignore any failure. The
''' licence button runs the activation check again and then refreshes the activation label.
''' </summary>
Public Class FAcercaDe

    Private Sub BSalir_Click(sender As Object, e As EventArgs) Handles BSalir.Click
        Me.Close()
    End Sub

    Private Sub FAcercaDe_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            MostrarInfoActivacion()
            LLicencia2.Text = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("LicenciaNombre")
            LLicencia3.Text = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("LicenciaEmpresa")
            LVersion.Text = "Versión " + Version()
            ' Set last, after every label is filled; while disabled, the button's click handler
            ' cannot run.
            BGestorLicencias.Enabled = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Function MostrarInfoActivacion() As Boolean

        Try
            Select Case gl_Activacion

                Case TipoActivacion.Registrada
                    LLicencia1.Text = "Equipo activado correctamente"

                Case TipoActivacion.Educacional
                    LLicencia1.Text = "Licencia educacional activada"

                ' Any activation value other than the two above shows as demo mode.
                Case Else
                    LLicencia1.Text = "No registrado - Modo DEMO"

            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub LMail_Click(sender As Object, e As EventArgs) Handles LMail.Click

        Try

            Dim comando = "cmd /C " + Chr(34) + "start mailto:" + Chr(34)
            Shell(comando + LMail.Text, AppWinStyle.NormalFocus)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Lwww_Click(sender As Object, e As EventArgs) Handles Lwww.Click

        Try
            MITEVEX.App.AbrirNavegador(Lwww.Text, True)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BGestorLicencias_Click(sender As Object, e As EventArgs) Handles BGestorLicencias.Click
        Try
            ComprobarActivacion(gl_Sesion, gl_Activacion, True, True)
            ' Reads gl_Activacion again so the label shows the state after the check.
            MostrarInfoActivacion()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
