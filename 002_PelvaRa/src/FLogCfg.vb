''' <summary>
''' Configuración del recorte del log (días y número de registros que se conservan). Logs la abre
''' con los valores actuales en z_Dias y z_NumeroRegistros y los lee de ellos si vuelve con OK.
''' </summary>
Friend Class FLogCfg

    Public z_Dias As Integer
    Public z_NumeroRegistros As Integer

    Private Sub FLogCfg_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            TDias.Text = z_Dias.ToString
            TNumeroRegistros.Text = z_NumeroRegistros.ToString
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FLogCfg_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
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
            z_Dias = A_Integer(TDias.Text)
            z_NumeroRegistros = A_Integer(TNumeroRegistros.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function PulsarCancelar() As Boolean
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
        Return True
    End Function

End Class
