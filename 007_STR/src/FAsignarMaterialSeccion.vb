''' <summary>
''' Asigna a las barras seleccionadas una sección y un material (0: el material de la sección).
''' </summary>
Public Class FAsignarMaterialSeccion

    Public Estr As ClEstructura

    Private Sub FAsignarMaterialSeccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            For i As Integer = 1 To Estr.ColSeccion.Count
                CoSeccion.Items.Add(i & " - " & Estr.ColSeccion(i).Nombre)
            Next
            ' The blank first entry puts material i at combo index i, so index 0 leaves the bar
            ' with its section's material.
            CoMaterial.Items.Add("")
            For i As Integer = 1 To Estr.ColSeccion.Materiales.Count
                CoMaterial.Items.Add(i & " - " & Estr.ColSeccion.Materiales(i).Nombre)
            Next
            ' With no sections the combo stays at -1, and BAceptar then refuses to assign
            ' anything.
            If CoSeccion.Items.Count > 0 Then CoSeccion.SelectedIndex = 0
            CoMaterial.SelectedIndex = 0
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            If CoSeccion.SelectedIndex < 0 Then MsgBox("Defina antes las secciones") : Exit Sub
            If Not Estr.ColBarras.Hay_seleccion Then MsgBox("Seleccione las barras") : Exit Sub
            For i As Integer = 1 To Estr.ColBarras.Count
                With Estr.ColBarras(i)
                    If .Selected Then
                        ' Sections are numbered from 1 and the combo from 0, so index 0 stores
                        ' section 1.
                        .Seccion = CoSeccion.SelectedIndex + 1
                        ' No +1 is needed here because the blank item already shifts the
                        ' materials, so index 2 stores material 2 and index 0 stores 0.
                        .Mate = CoMaterial.SelectedIndex
                    End If
                End With
            Next
            Estr.HayCambios = True
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Close()
    End Sub

End Class
