Imports System.Globalization
Imports System.Threading

' El usuario define secciones: propiedades de una sección rectangular de 30x50 (m), sección recortada y sustitución de
' contornos circulares por poligonales; sistema de coordenadas de los contornos.
Public Class SeccionesTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    ''' <summary>
    ''' Canto is the first dimension and Ancho the second. Rectangulo(0.5, 0.3) gives the larger
    ''' inertia about the 0.5 side.
    ''' </summary>
    Private Shared Function Rectangulo(Canto As Double, Ancho As Double) As ClSeccion
        Dim S As New ClSeccion
        Dim M As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08)
        S.Material = M
        S.ColContornos.Add("R", False, ClContorno.TiposContorno.Rectangular, Canto, Ancho, 0, 0, 0, 0, M, S.UdLon, Nothing, "")
        S.CalcularPropiedades()
        Return S
    End Function

    <Fact>
    Public Sub Rectangulo_AreaEInercias()
        Dim S As ClSeccion = Rectangulo(0.5, 0.3)
        Assert.Equal(0.15, S.A, 6)
        ' Max and Min avoid depending on which of I1 or I2 is the strong axis: 0.003125 and
        ' 0.5·0.3³/12 = 0.001125 m⁴.
        Assert.Equal(0.3 * 0.5 ^ 3 / 12, Math.Max(S.I1, S.I2), 8)
        Assert.Equal(0.5 * 0.3 ^ 3 / 12, Math.Min(S.I1, S.I2), 8)
        Assert.Equal(0.5, S.CantoMax(), 6)
        Assert.Equal(0.3, S.AnchoMax(), 6)
    End Sub

    <Fact>
    Public Sub SeccionRecortada_MitadDelCanto()
        Dim S As ClSeccion = Rectangulo(0.5, 0.3)
        Dim Vmax, Vmin As Double
        ' Called with ByRef arguments, CantoMax fills the vertical extremes used for the mid-depth
        ' cut.
        S.CantoMax(Vmax, Vmin)
        ' Only the third limit, the mid-depth, falls inside the section, so half the concrete
        ' remains: 0.15 / 2 = 0.075.
        Dim R As ClSeccion = S.RecortarSeccionSoloHormigon(999999, -999999, (Vmax + Vmin) / 2, -999999, 0)
        R.CalcularPropiedades()
        Assert.Equal(0.075, R.A, 6)
        ' La sección original no cambia
        Assert.Equal(0.15, S.A, 6)
    End Sub

    <Fact>
    Public Sub CirculoAPoligono_AreaAproximada()
        Dim S As New ClSeccion
        Dim M As New CMaterial(CMaterial.TipoMaterial.Hormigon, "kN", "m", CMaterial.Normativas.Ehe08)
        S.Material = M
        ' A diameter of 0.4 gives r = 0.2, so A = π·0.04 ≈ 0.125664.
        S.ColContornos.Add("C", True, ClContorno.TiposContorno.Circular, 0.4, 0, 0, 0, 0, 0, M, S.UdLon, Nothing, "")
        S.CalcularPropiedades()
        Dim ACirculo As Double = S.A
        Assert.Equal(Math.PI * 0.2 ^ 2, ACirculo, 4)
        ' With 64 sides, the inscribed polygon has area 32·0.04·sin(π/32) ≈ 0.125462, about 0.0002
        ' less than the circle.
        Assert.True(S.ReemplazarContornosCircularesPorPoligonales(64, False))
        Assert.Equal(ClContorno.TiposContorno.PorCoordenadas, S.ColContornos(1).TipoContorno)
        ' Polígono inscrito de 64 lados: 64/2·r²·sen(2π/64)
        Assert.Equal(32 * 0.2 ^ 2 * Math.Sin(2 * Math.PI / 64), S.A, 6)
    End Sub

    <Fact>
    Public Sub Sistema2D_GiroYCalculoInverso()
        ' The origin is at (1, 2) and the axes are turned 90º, so local (0, 0) maps to X = 1.
        Dim Sis As New __Sistema2D(1, 2, 90)
        Assert.Equal(1.0, Sis.calcular_X(0, 0), 9)
        Assert.Equal(1.0, Sis.calcular_X(0, 0), 9)
        ' Giro de 90º: el punto local (1, 0) pasa a (1, 3)
        Assert.Equal(1.0, Sis.calcular_X(1, 0), 9)
        ' Local (1, 0) turns to (0, 1), and adding the origin gives (1, 3).
        Assert.Equal(3.0, Sis.calcular_Y(1, 0), 9)
        ' The inverse maps global (1, 3) back to local (1, 0).
        Assert.Equal(1.0, Sis.calculoInverso_x(1, 3), 9)
        Assert.Equal(0.0, Sis.calculoInverso_y(1, 3), 9)
    End Sub
End Class
