''' <summary>
''' Ventana de mensajes de Util.DarMensaje: muestra el texto hasta que se pulsa Aceptar.
''' </summary>
Public Class FUtilMensajes

    Public Function Mensaje(texto As String) As DialogResult
        TMensaje.Text = If(texto, "").Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        TMensaje.SelectionStart = 0
        TMensaje.SelectionLength = 0
        Return Me.ShowDialog()
    End Function

End Class
