Imports System.Windows.Forms
Imports SW.Form.Control.List

Public Class FListaMensajes

    ''' <summary>
    ''' On failure this shows the error and returns False rather than throwing. With refrescar the
    ''' list scrolls to the new line and repaints at once (a window already shown while working).
    ''' </summary>
    Public Function NuevaLinea(ByVal Linea As String, Optional ByVal refrescar As Boolean = False) As Boolean
        Try
            Lista.Items.Add(Linea)
            If refrescar Then
                Lista.TopIndex = Lista.Items.Count - 1
                Lista.Refresh()
            End If
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' KeyPreview lets F3 reach the form while the list has focus; with ControlBox off, this and
    ''' the Cerrar button are the only close paths.
    ''' </summary>
    Private Sub FListaMensajes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    Me.Close()
            End Select
        Catch ex As Exception
        End Try

    End Sub

    Private Sub FListaMensajes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception
        End Try
    End Sub


    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Copiar.Click
        Call Form.Control.List.CopiaListado(Lista)
    End Sub
End Class
