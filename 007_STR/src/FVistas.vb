''' <summary>
''' Lists the views of Estr.ColVistas by name and, on BCerrar, switches Estr to the selected view
''' before closing; Estr must be set before loading.
''' </summary>
Public Class FVistas

    Public Estr As ClEstructura

    Private Sub FVistas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim i As Integer
            For i = 1 To Estr.ColVistas.Count
                CVistas.Items.Add(Estr.ColVistas(i).Nombre)
            Next i

            If Estr.Sesion.Idioma = 1 Then Traduce(Me, True)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Try

            Dim i As Integer
            ' List position plus 1 is the 1-based collection index; no selection gives 0, leaving
            ' the view unchanged.
            i = CVistas.SelectedIndex + 1

            If i > 0 Then
                Estr.CambiarVista(Estr.ColVistas(i))
            End If

            Me.Close()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
