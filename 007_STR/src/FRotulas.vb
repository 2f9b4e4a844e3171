''' <summary>
''' Pone rótulas a las barras seleccionadas de ColecBarras (Rotula: 0 ninguna, 1 en el nudo
''' inicial, 2 en el final, 3 en los dos) y, si se usan, sus excentricidades.
''' </summary>
Public Class FRotulas

    ''' <summary>
    ''' Set by the caller before showing; Load uses it to enable or disable both eccentricity boxes.
    ''' </summary>
    Public UsarExcentricidadRotulas As Boolean
    Public ColecBarras As ColBarras

    Private Sub FRotulas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TExcNNeg.Enabled = UsarExcentricidadRotulas
        TExcNPos.Enabled = UsarExcentricidadRotulas
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            Dim Hay As Boolean
            ' The hinge code is a sum: start gives 1 and end gives 2. Both checked gives 3, and
            ' neither gives 0, which removes existing hinges.
            Dim Rotula As Integer = If(ChRotulaInicio.Checked, 1, 0) + If(ChRotulaFinal.Checked, 2, 0)
            For i As Integer = 1 To ColecBarras.Count
                With ColecBarras(i)
                    If .Selected Then
                        Hay = True
                        .Rotula = Rotula
                        If UsarExcentricidadRotulas Then
                            ' An end without a hinge gets eccentricity 0. For example, with only
                            ' the end checked, ExcNNeg becomes 0.
                            .ExcNNeg = If(ChRotulaInicio.Checked, TExcNNeg.Text.A_Double(False), 0)
                            .ExcNPos = If(ChRotulaFinal.Checked, TExcNPos.Text.A_Double(False), 0)
                        End If
                    End If
                End With
            Next
            ' The check comes after the loop; with no selected bar nothing was changed, and the
            ' form stays open.
            If Not Hay Then MsgBox("Seleccione las barras") : Exit Sub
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
