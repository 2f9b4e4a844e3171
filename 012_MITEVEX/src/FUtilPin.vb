''' <summary>
''' Ventana de Util.PreguntarPin: se cierra con OK sólo cuando el texto tecleado es el PIN.
''' </summary>
Public Class FUtilPin

    Private ReadOnly _pin As String

    Public Sub New(pin As String, info As String)
        InitializeComponent()
        _pin = If(pin, "")
        If info <> "" Then LInfo.Text = info
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        If TPin.Text = _pin Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MsgBox("PIN incorrecto", MsgBoxStyle.Exclamation)
            TPin.SelectAll()
            TPin.Focus()
        End If
    End Sub

End Class
