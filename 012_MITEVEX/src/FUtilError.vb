''' <summary>
''' Ventana de error de Util.MostrarError: el mensaje de la excepción, la información adicional y
''' el detalle completo, que se puede copiar al portapapeles.
''' </summary>
Public Class FUtilError

    Public Sub New(ex As System.Exception, Optional informacionAdicional As String = "")
        InitializeComponent()
        Dim mensaje As String = ""
        If ex IsNot Nothing Then mensaje = ex.Message
        If informacionAdicional <> "" Then
            If mensaje <> "" Then mensaje &= vbCrLf
            mensaje &= informacionAdicional
        End If
        LMensaje.Text = mensaje
        If ex IsNot Nothing Then TDetalle.Text = ex.ToString
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        Try
            Clipboard.SetText(LMensaje.Text & vbCrLf & TDetalle.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
