''' <summary>
''' Alinea los nudos seleccionados: les da a todos el mismo valor de la coordenada elegida.
''' </summary>
Public Class FAlinear

    ''' <summary>
    ''' Must be assigned before Aceptar is pressed, since the click handler reads nodes, bars and
    ''' parameters from it.
    ''' </summary>
    Public Estr As ClEstructura

    Private Sub FAlinear_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CoCoordenada.Items.AddRange(New Object() {"X", "Y", "Z"})
        ' The order X, Y, Z must match the Select Case indices 0, 1, 2 in BAceptar_Click.
        CoCoordenada.SelectedIndex = 0
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            If Not Estr.ColNudos.Hay_seleccion Then MsgBox("Seleccione los nudos a alinear") : Exit Sub
            ' Every selected node gets this same expression text in its Expr field, not a direct
            ' coordinate.
            Dim Valor As String = EVROLIN.Datos.PA_Texto(TValor.Text.A_Double(False))
            ' The node collection is 1-based.
            For i As Integer = 1 To Estr.ColNudos.Count
                With Estr.ColNudos(i)
                    If .Selected Then
                        Select Case CoCoordenada.SelectedIndex
                            Case 0 : .ExprX = Valor
                            Case 1 : .ExprY = Valor
                            Case 2 : .ExprZ = Valor
                        End Select
                    End If
                End With
            Next
            ' Coordinates are re-evaluated from the new expressions first, because the bar lengths
            ' below depend on them.
            Estr.ColNudos.EvaluarCoodenadas(Estr.Parametros, Estr.VA)
            For i As Integer = 1 To Estr.ColBarras.Count
                Estr.Barra_CalcLongitud(i)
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
