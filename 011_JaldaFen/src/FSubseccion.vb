' A dialog for building or editing a subsection of z_Seccion by moving that section's contours
' between two lists. On load, LvContornos gets one row per contour of z_Seccion. If z_Subseccion
' is set, the rows whose text matches the Orden of one of its contours are moved into
' LvSubseccion. BPoner and BQuitar move selected rows between the lists. Accepting creates the
' subsection if needed and rebuilds its contours from the rows in LvSubseccion. z_Seccion must be
' assigned before the form is shown, otherwise the form closes at once.
Imports BelreMex
Imports MITEVEX
Public Class FSubseccion
    Public z_Seccion As ClSeccion
    Public z_Subseccion As ClSubseccion

    Private Sub FSubseccion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try
            Select Case e.KeyCode
                Case Keys.F3
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FSubseccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If z_Seccion Is Nothing Then
                Me.Close()
                Exit Sub
            End If
            With Me.LvContornos
                .Columns.Add("Contorno")
                .Columns.Add("Nombre")
                .Columns.Add("Material")
                Dim cont = z_Seccion.ColContornos.Count
                For i = 1 To cont
                    Dim item As New ListViewItem
                    ' The row text is the contour's 1-based position in ColContornos, so the third
                    ' contour shows "3". PulsarAceptar later turns this text back into an index.
                    item.Text = i.ToString
                    Dim Contorno = z_Seccion.ColContornos.Item(i)
                    item.SubItems.Add(Contorno.Nombre)
                    Dim nombre = ""
                    ' A contour with no material shows "-" in the Material column.
                    If Contorno.Material Is Nothing Then
                        nombre = "-"
                    Else
                        nombre = Contorno.Material.Nombre
                    End If
                    item.SubItems.Add(nombre)
                    Contorno = Nothing
                    .Items.Add(item)
                Next
            End With
            With Me.LvSubseccion
                .Columns.Add("Contorno")
                .Columns.Add("Nombre")
                .Columns.Add("Material")

            End With

            If z_Subseccion Is Nothing Then

            Else
                Me.TST_Nombre.Text = z_Subseccion.Nombre
                Dim cont = z_Subseccion.ColContornos.Count
                For i = 1 To cont
                    ' The subsection contour's Orden is compared with each row text, which holds a
                    ' position within the section.
                    Dim id = z_Subseccion.ColContornos.Item(i).Orden
                    For Each ite As ListViewItem In LvContornos.Items
                        If ite.Text = id.ToString Then
                            LvContornos.Items.Remove(ite)
                            LvSubseccion.Items.Add(ite)
                        End If
                    Next
                Next
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            ' An empty name is stored as "-".
            If Me.TST_Nombre.Text = "" Then
                Me.TST_Nombre.Text = "-"
            End If
            ' A new subsection is created and added to the section only on accept, so cancelling
            ' leaves the section unchanged.
            If z_Subseccion Is Nothing Then
                z_Subseccion = New ClSubseccion
                z_Seccion.ColSubsecciones.Add(z_Subseccion, Nothing, Nothing, Nothing)
            End If

            z_Subseccion.Nombre = Me.TST_Nombre.Text
            ' The subsection's contours are cleared and then refilled in the order the rows appear
            ' in LvSubseccion.
            z_Subseccion.ColContornos.Clear()
            For Each item As ListViewItem In Me.LvSubseccion.Items

                ' Only rows with a numeric text are mapped back through CInt to a contour of the
                ' section.
                If IsNumeric(item.Text) Then
                    z_Subseccion.ColContornos.Add(z_Seccion.ColContornos.Item(CInt(item.Text)))
                End If
            Next

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function


    Private Function PulsarCancelar() As Boolean
        Try
            ' Cancel only sets the dialog result and closes; z_Subseccion is left as it was.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub BPoner_Click(sender As Object, e As EventArgs) Handles BPoner.Click
        Try
            ' The same ListViewItem object moves across, so its position text stays with it.
            For Each item As ListViewItem In LvContornos.SelectedItems
                LvContornos.Items.Remove(item)
                Me.LvSubseccion.Items.Add(item)
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BQuitar_Click(sender As Object, e As EventArgs) Handles BQuitar.Click
        Try
            ' This is the reverse of BPoner; rows return to LvContornos, appended at the end
            ' rather than in their original order.
            For Each item As ListViewItem In Me.LvSubseccion.SelectedItems
                Me.LvSubseccion.Items.Remove(item)
                Me.LvContornos.Items.Add(item)

            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
