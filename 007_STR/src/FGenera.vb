''' <summary>
''' Generación automática de un pórtico regular: nudos en una retícula de vanos en X e Y y plantas
''' en Z, pilares entre plantas y vigas en cada planta, con las secciones indicadas y, si se pide,
''' los pies de los pilares empotrados.
''' </summary>
Public Class FGenera

    Public Estr As ClEstructura

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            Dim Nx As Integer = TVanosX.Text.A_Integer(False)
            Dim Ny As Integer = TVanosY.Text.A_Integer(False)
            Dim Np As Integer = TPlantas.Text.A_Integer(False)
            Dim Lx As Double = TLuzX.Text.A_Double(False)
            Dim Ly As Double = TLuzY.Text.A_Double(False)
            Dim H As Double = TAltura.Text.A_Double(False)
            Dim SecPilares As Integer = TSeccionPilares.Text.A_Integer(False)
            Dim SecVigas As Integer = TSeccionVigas.Text.A_Integer(False)
            If Nx < 0 Or Ny < 0 Or Np < 1 Or (Nx > 0 And Lx <= 0) Or (Ny > 0 And Ly <= 0) Or H <= 0 Then
                MsgBox("Datos incorrectos")
                Exit Sub
            End If

            ' Número de nudo de cada posición (i, j, k) de la retícula. Z va hacia abajo (el peso propio va en +Z),
            ' así que las plantas quedan en Z negativas sobre los pies (Z = 0).
            Dim N(Nx, Ny, Np) As Integer
            For k As Integer = 0 To Np
                For j As Integer = 0 To Ny
                    For i As Integer = 0 To Nx
                        Estr.ColNudos.Add(EVROLIN.Datos.PA_Texto(i * Lx), EVROLIN.Datos.PA_Texto(j * Ly), EVROLIN.Datos.PA_Texto(-k * H), Estr, "", N(i, j, k))
                        If k = 0 And ChEmpotrar.Checked Then
                            For g As Integer = 1 To 6
                                Estr.ColNudos(N(i, j, k)).F(g) = True
                            Next
                        End If
                    Next
                Next
            Next
            ' Como al pegar (PegarSeleccion), no se repite una barra que ya une los mismos nudos.
            Dim Barra = Sub(N1 As Integer, N2 As Integer, Sec As Integer)
                            If Not Estr.ColBarras.ExisteBarra(N1, N2) Then Estr.ColBarras.Add(N1, N2, Sec, 0, 0, 0, 0, "")
                        End Sub
            For k As Integer = 1 To Np
                For j As Integer = 0 To Ny
                    For i As Integer = 0 To Nx
                        Barra(N(i, j, k - 1), N(i, j, k), SecPilares)
                        If i > 0 Then Barra(N(i - 1, j, k), N(i, j, k), SecVigas)
                        If j > 0 Then Barra(N(i, j - 1, k), N(i, j, k), SecVigas)
                    Next
                Next
            Next
            For Ib As Integer = 1 To Estr.ColBarras.Count
                Estr.Barra_CalcLongitud(Ib)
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
