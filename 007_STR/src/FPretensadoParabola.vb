''' <summary>
''' Genera en la barra de FPreten, en el estado de cargas actual, tramos rectos de pretensado que
''' siguen la parábola cúbica que pasa por las excentricidades z dadas en x = 0, L/3, 2L/3 y L.
''' </summary>
Public Class FPretensadoParabola

    Public Estr As ClEstructura
    Public FPreten As FPretensado

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            Dim Est As Integer = Estr.HipotesisActualNumero
            Dim Ib As Integer = FPreten.TBarra.Text.A_Integer(False)
            If Est <= 0 Or Ib <= 0 Or Ib > Estr.ColBarras.Count Then MsgBox("Elija el estado y la barra") : Exit Sub
            Dim L As Double = Estr.ColBarras(Ib).L
            Dim N As Integer = TTramos.Text.A_Integer(False)
            If N < 1 Or L <= 0 Then MsgBox("Datos incorrectos") : Exit Sub
            Dim Xp() As Double = {0, L / 3, 2 * L / 3, L}
            Dim Zp() As Double = {TZ0.Text.A_Double(False), TZ1.Text.A_Double(False), TZ2.Text.A_Double(False), TZ3.Text.A_Double(False)}
            Dim P As Double = TFuerza.Text.A_Double(False)
            ' z(x) por interpolación de Lagrange en los cuatro puntos: la cúbica que pasa por ellos.
            Dim Z = Function(x As Double) As Double
                        Dim R As Double = 0
                        For i As Integer = 0 To 3
                            Dim T As Double = Zp(i)
                            For j As Integer = 0 To 3
                                If j <> i Then T *= (x - Xp(j)) / (Xp(i) - Xp(j))
                            Next
                            R += T
                        Next
                        Return R
                    End Function
            For k As Integer = 1 To N
                Dim X1 As Double = L * (k - 1) / N
                Dim X2 As Double = L * k / N
                ' Como en el archivo: V1 = x2, V2 = z2, L1 = x1, L2 = z1.
                Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, 0, CCargaBarra.TiposCarga.Pretensado,
                    EVROLIN.Datos.PA_Texto(X2), EVROLIN.Datos.PA_Texto(Z(X2)), EVROLIN.Datos.PA_Texto(X1), EVROLIN.Datos.PA_Texto(Z(X1)), P, "")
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
