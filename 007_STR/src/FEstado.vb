' Dialog that creates or edits one entry of Estr.ColEstados, giving it a name and a type taken
' from Estr.ColTiposEstado. The caller sets Estr and Estado before the form loads. Estado 0 means
' a new entry is appended on accept. A value from 1 to ColEstados.Count selects an existing entry,
' whose name and type are preloaded. Accept writes both fields, sets Estr.HayCambios and returns
' DialogResult OK. Cancel returns DialogResult Cancel and changes nothing.
Imports SL.Datos
Imports MITEVEX
Public Class FEstado
    '-------------------------------------------------------------------------------
    Public Estr As ClEstructura
    Public Estado As Integer
    '-------------------------------------------------------------------------------
    Private Sub FEstado_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FEstado_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim c As ClTipoEstado
            CoTipo.Items.Clear()
            ' The empty first item lets the type stay unset. The other items are shown as "Codigo
            ' - Nombre".
            CoTipo.Items.Add("")
            For Each c In Estr.ColTiposEstado
                CoTipo.Items.Add(c.Codigo & " - " & c.Nombre)
            Next
            If Estado > 0 Then
                Me.Text = Me.Text & " " & Estado
                If Estado <= Estr.ColEstados.Count Then
                    TNombre.Text = Estr.ColEstados.Item(Estado).Nombre
                    Dim t As String = Estr.ColEstados.Item(Estado).TipoEstado
                    For i As Integer = 0 To CoTipo.Items.Count - 1
                        Dim n As String = CoTipo.Items(i).ToString
                        ' Each item goes through the same VCad call that PulsarAceptar applies
                        ' before saving, and is compared with the stored type ignoring case. When
                        ' no item matches, no type is selected.
                        n = UCase(VCad(n, ""))
                        If UCase(t) = n Then
                            CoTipo.SelectedIndex = i
                            Exit For
                        End If
                    Next
                Else
                    ' For an index above Count, the fields stay empty and only a message is shown.
                    MsgBox("Error: El estado " & Estado & " no existe")
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TNombre_Enter(sender As Object, e As EventArgs) Handles TNombre.Enter
        TNombre.SelectAll()
    End Sub
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
    '-------------------------------------------------------------------------------
    Private Function PulsarAceptar() As Boolean
        Try
            Dim t As String = CoTipo.Text
            t = VCad(t, "")
            Dim n As String = TNombre.Text
            ' Spaces become underscores, and an empty name becomes "_", so the stored name is
            ' never empty. For example, "Estado uno" is saved as "Estado_uno".
            n = n.Replace(" ", "_")
            If n = "" Then n = "_"
            If Estado = 0 Then
                Estr.ColEstados.Add(Estr, n, "")
                ' The new entry is appended at the end, so index Count now refers to it.
                Estr.ColEstados(Estr.ColEstados.Count).TipoEstado = t
            Else
                Estr.ColEstados.Item(Estado).Nombre = n
                Estr.ColEstados.Item(Estado).TipoEstado = t
            End If
            Estr.HayCambios = True
            Me.DialogResult = DialogResult.OK
            ' Returns True only on success. If an exception occurs first, the error is shown,
            ' DialogResult is not set to OK, and the result stays False.
            PulsarAceptar = True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
End Class
