' El plano de deformación (ClPlanoDeformacion) que usa el cálculo a rotura se cambia dando la distancia
' del centro de gravedad a la fibra neutra y la curvatura: la fibra neutra pasa a esa distancia.
Public Class ArreglosSolicitacionesTests

    Public Sub New()
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    <Fact>
    Public Sub PlanoDeformacion_CambiarDistanciaFibraNeutra()
        ' Canto de 0.50 m con G en el centro (X_G = 0.25) y la fibra neutra por G
        Dim P As New ClPlanoDeformacion(0, -0.25, 0.25, 0, 0.01)
        Assert.Equal(0.25, P.X_FN, 9)
        Assert.True(P.CambiarCurvatura_D_FN_G(0.1, 0.02, 0))
        ' X_FN = X_G − 0.10 = 0.15 m; en G, ε = 0.02·(0.25 − 0.15) = 0.002
        Assert.Equal(0.15, P.X_FN, 9)
        Assert.Equal(0.002, P.Eps_G, 9)
    End Sub
End Class
