Imports System.Globalization
Imports System.Threading

' El usuario calcula la inercia fisurada (lo que calcula FInerciaFisurada) del rectángulo de 30x50 con 4Ø20,
' sección homogeneizada al hormigón con el acero en tracción y compresión.
Public Class InerciaTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    <Fact>
    Public Sub Rectangulo4Barras_InerciaFisurada()
        Dim S As ClSeccion = ELUTests.Rectangulo4Barras()
        Dim Fisurada As ClSeccion = Nothing
        S.CalcularPropiedades(ClSeccion.TiposCalculo.Solo_Geometria_Fisurada, 0, 0, 0, 0, 0, 0, 0, 0, False, False, Fisurada, 0, 0)
        Assert.NotNull(Fisurada)
        Dim x As Double = Fisurada.VG_m - S.VMinCalc_m(0)
        ' n = Es/Ecm = 200000/27264; b·x²/2 + n·As'·(x − d') = n·As·(d − x) da x = 0.09698 m
        Assert.Equal(0.09698, x, 5)
        ' Icr = b·x³/3 + n·As'·(x − d')² + n·As·(d − x)², más la inercia propia de las barras
        Assert.Equal(0.000676, Fisurada.I1_m4, 7)
    End Sub
End Class
