Imports System.Globalization
Imports System.Threading

' Arreglos de la sección y sus contornos: áreas de los subcontornos, pretensado inclinado y el texto .SEC grabado.
Public Class ArreglosSeccionTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    ' Contorno por coordenadas con un macizo de 3x3 y dos huecos: cada subcontorno lleva su propia área (el dibujo
    ' rellena los macizos y pinta de blanco los huecos según su signo).
    <Fact>
    Public Sub ContornoPorCoordenadas_AreaDeCadaSubcontorno()
        Dim C As New ClContorno("m")
        C.TipoContorno = ClContorno.TiposContorno.PorCoordenadas
        For Each P As Double() In {New Double() {0, 0, 0}, New Double() {3, 0, 0}, New Double() {3, 3, 0}, New Double() {0, 3, 1},
                                  New Double() {0.5, 0.5, 0}, New Double() {0.5, 1.5, 0}, New Double() {1.5, 1.5, 0}, New Double() {1.5, 0.5, 1},
                                  New Double() {2, 2, 0}, New Double() {2, 2.5, 0}, New Double() {2.5, 2.5, 0}, New Double() {2.5, 2, 1}}
            C.ColVertices.Add(New __Vertice(P(0), P(1), P(2), C.sistema))
        Next
        C.CalcularPropiedades(True)
        Assert.Equal(9 - 1 - 0.25, C.Area, 9)
        Assert.Equal(9.0, C.AreaSubContorno(1), 9)
        Assert.Equal(-1.0, C.AreaSubContorno(2), 9)
        Assert.Equal(-0.25, C.AreaSubContorno(3), 9)
    End Sub

    ' Pretensado con el tendón inclinado 60º (FCarga, ángulo en grados): el axil es P·cos 60º, la mitad que sin inclinar.
    <Fact>
    Public Sub Pretensado_InclinacionEnGrados()
        Dim S As New ClSeccion
        Dim H As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08)
        S.Material = H
        S.ColContornos.Add("R", False, ClContorno.TiposContorno.Rectangular, 0.5, 0.3, 0, 0, 0, 0, H, S.UdLon, Nothing, "")
        S.CalcularPropiedades()
        S.Cargas.Add(New ClCarga With {.Nombre = "P", .TipoEsfuerzo = ClCarga.TiposEsfuerzos.Pretensado, .ValorAccion = 100})
        S.Cargas.Add(New ClCarga With {.Nombre = "P60", .TipoEsfuerzo = ClCarga.TiposEsfuerzos.Pretensado, .ValorAccion = 100, .Pret_AlfaGrados = 60})
        Dim Res As ClSeccion.ResCalculoEstatico(,,) = Nothing
        Dim Eps(,) As Double = Nothing
        Dim Curv(,) As Double = Nothing
        Assert.True(ClSeccion.CalculoElasticoSinFisuracion({S, S}, Res, Eps, Curv))
        Assert.NotEqual(0.0, Eps(1, 0))
        Assert.Equal(0.5, Eps(2, 0) / Eps(1, 0), 9)
    End Sub

    ' El texto .SEC grabado se vuelve a leer campo a campo: un nombre con espacios no desplaza la familia, y el
    ' formato antiguo lleva las dimensiones D1 a D6 bajo sus columnas.
    <Fact>
    Public Sub ArchivoSEC_NombreConEspaciosYFormatoAntiguo()
        Dim Col As New ColSecciones(False)
        Dim S As ClSeccion = ELUTests.Rectangulo4Barras()
        Col.Materiales.Add(S.Material)
        S.ColContornos.Remove(2)
        S.Nombre = "Viga 1"
        S.Familia = "Vigas"
        Col.Add(S)
        Dim L As New ColSecciones(False)
        L.LeerContenido(Col.GrabarSeccionesContenido())
        Assert.Equal("Viga_1", L(1).Nombre)
        Assert.Equal("Vigas", L(1).Familia)
        Dim LA As New ColSecciones(False)
        LA.LeerContenido(Col.GrabarSeccionesContenido(True))
        Assert.Equal(ClContorno.TiposContorno.Rectangular, LA(1).ColContornos(1).TipoContorno)
        Assert.Equal(0.5, LA(1).ColContornos(1).D(1), 6)
        Assert.Equal(0.3, LA(1).ColContornos(1).D(2), 6)
    End Sub

    ' Un incremento de carga o una subsección añadidos con Before o After quedan en esa posición.
    <Fact>
    Public Sub IncrementosYSubsecciones_AnadirEnUnaPosicion()
        Dim Inc As New ColIncrementosCarga
        For Each Nombre In {"A", "C"}
            Inc.Add(New ClIncrementoCarga With {.Nombre = Nombre})
        Next
        Inc.Add(New ClIncrementoCarga With {.Nombre = "B"}, , 2)
        Inc.Add(New ClIncrementoCarga With {.Nombre = "D"}, , , 3)
        Assert.Equal({"A", "B", "C", "D"}, Enumerable.Range(1, Inc.Count).Select(Function(i) Inc(i).Nombre).ToArray)
        Dim Subs As New ColSubsecciones
        Subs.Add(New ClSubseccion With {.Nombre = "S2"})
        Subs.Add(New ClSubseccion With {.Nombre = "S1"}, , 1)
        Assert.Equal("S1", Subs(1).Nombre)
    End Sub
End Class
