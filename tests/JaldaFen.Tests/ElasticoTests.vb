Imports System.Globalization
Imports System.Threading

' El usuario pone una carga (flector) sobre la sección y sus tensiones elásticas sin fisuración, como en
' FCargas y FCalculoElastico.
Public Class ElasticoTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    <Fact>
    Public Sub Rectangulo_TensionesElasticasDeUnFlector()
        Dim S As New ClSeccion
        Dim H As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08)
        S.Material = H
        S.ColContornos.Add("R", False, ClContorno.TiposContorno.Rectangular, 0.5, 0.3, 0, 0, 0, 0, H, S.UdLon, Nothing, "")
        ' Properties are computed once the rectangle exists, so the elastic check below sees its
        ' inertia: 0.3·0.5³/12 = 0.003125 m⁴.
        S.CalcularPropiedades()
        S.Cargas.Add(New ClCarga With {.Nombre = "M", .TipoEsfuerzo = ClCarga.TiposEsfuerzos.Flector, .ValorAccion = 100})
        Dim Res As ClSeccion.ResCalculoEstatico(,,) = Nothing
        Dim Eps(,) As Double = Nothing
        Dim Curv(,) As Double = Nothing
        ' The same section is passed twice, and the result read below is Res(1, 1, 1).
        Assert.True(ClSeccion.CalculoElasticoSinFisuracion({S, S}, Res, Eps, Curv))
        ' σ = M·(h/2)/I = 100·0.25/0.003125 = 8000 kN/m² = 81.58 kg/cm²
        Dim Sigma As Double = 100 * 0.25 / 0.003125 / 98.0665
        ' Compression is negative and tension positive: the positive moment compresses the top
        ' fibre. The divisor 98.0665 turns kN/m² into kg/cm², since 1 kg/cm² = 98.0665 kN/m².
        Assert.Equal(-Sigma, Res(1, 1, 1).TensionSup_kgcm2, 2)
        Assert.Equal(Sigma, Res(1, 1, 1).TensionInf_kgcm2, 2)
    End Sub
End Class
