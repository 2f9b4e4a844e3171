''' <summary>
''' Window for progress messages. Callers open it through Mostrar, either modal or modeless, then
''' add lines to the list with NuevaLinea and replace the status label with CambiarTextoLInfo. Every
''' routine passes exceptions to MITEVEX.Util.MostrarError instead of raising them, and the
''' functions then return False.
''' </summary>
Public Class FInfo

	Public Titulo As String

    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub FInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' An empty title keeps the caption set in the designer.
            If Titulo <> "" Then
                Me.Text = Titulo
            End If

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")

        End Try
    End Sub

    Public Function Mostrar(ByVal TituloFormulario As String, ByVal Modo As Integer) As Boolean
        Try

            ' This must be set before the form is shown, because the Load handler reads it.
            Titulo = TituloFormulario
            ' With Modo 1 the call blocks until the form closes. Any other value returns at once.
            If Modo = 1 Then
                Me.ShowDialog()
            Else
                Me.Show()
            End If

            Return True

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")

        End Try

    End Function

    Public Function NuevaLinea(ByVal Texto As String) As Boolean
        Try

            LListInfo.Items.Add(Texto)

            Return True

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    Public Function CambiarTextoLInfo(ByVal Texto As String) As Boolean
        Try

            LInfo.Text = Texto
            ' Refresh repaints at once, so the text appears while the caller keeps the UI thread
            ' busy.
            If Visible Then _
                LInfo.Refresh()

            Return True

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

End Class
