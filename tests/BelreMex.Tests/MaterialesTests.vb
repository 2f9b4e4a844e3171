Imports System.Globalization
Imports System.Threading

' Los programas leen materiales: la API de materiales que usan JaldaFen, RenlaVan y STR. Un texto .material con un hormigón
' armado EHE-08 y una armadura pasiva se lee con ColMateriales y se comprueban fcd y fyd en situación
' persistente y accidental. Cultura fijada: el código pasa "." y "," según la cultura actual.
Public Class MaterialesTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    Private Shared Function TextoMateriales() As String
        Dim Col As New ColMateriales
        Dim HA As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08)
        HA.Nombre = "HA_25"
        HA.Hormigon.fck_Nmm2 = 25
        HA.Hormigon.AmbClaseGeneral = EHE08.Hormigon.TiposAmbiente.IIa
        HA.AceroPasivo.fyk_Nmm2 = 500
        Col.Add(HA)
        Dim B As New CMaterial(CMaterial.TipoMaterial.ArmaduraPasiva, "kN", "m", CMaterial.Normativas.Ehe08)
        B.Nombre = "B500S"
        B.AceroPasivo.fyk_Nmm2 = 500
        Col.Add(B)
        Return Col.TextoGrabarMateriales(22, False)
    End Function

    <Fact>
    Public Sub LeerTextoMaterial_fcdYfydPersistente()
        Dim Col As New ColMateriales
        Dim RespError As String = ""
        Assert.True(Col.LeerContenidoArchivo(TextoMateriales(), RespError), RespError)
        Assert.Equal(2, Col.Count)
        Dim HA As CMaterial = Col.Item(1)
        Assert.Equal(CMaterial.TipoMaterial.HormigonArmado, HA.Tipo)
        Assert.Equal(CMaterial.Normativas.Ehe08, HA.Norma)
        ' fcd = fck / γc = 25 / 1.5; fyd = fyk / γs = 500 / 1.15
        Assert.Equal(16.667, HA.Hormigon.fcd_Nmm2(EHE08.TiposSituacion.Persistente), 3)
        Assert.Equal(434.783, HA.AceroPasivo.fyd_Nmm2(EHE08.TiposSituacion.Persistente), 3)
        Assert.Equal(EHE08.Hormigon.TiposAmbiente.IIa, HA.Hormigon.AmbClaseGeneral)
        Dim B As CMaterial = Col.Item(2)
        Assert.Equal(CMaterial.TipoMaterial.ArmaduraPasiva, B.Tipo)
        Assert.Equal(434.783, B.AceroPasivo.fyd_Nmm2(EHE08.TiposSituacion.PersistenteTransitoria), 3)
    End Sub

    <Fact>
    Public Sub SituacionAccidental_UsaLosCoeficientesAccidentales()
        Dim H As New EHE08.Hormigon With {.fck_Nmm2 = 30}
        Assert.Equal(30 / 1.3, H.fcd_Nmm2(EHE08.TiposSituacion.Accidental), 6)
        Assert.Equal(30 / 1.3, H.fcd_Nmm2(EHE08.TiposSituacion.Sismo), 6)
        Dim A As New EHE08.AceroPasivo
        Assert.Equal(500.0, A.fyd_Nmm2(EHE08.TiposSituacion.Extraordinaria), 6)
        ' En compresión la armadura no pasa de 400 N/mm²
        Assert.Equal(400.0, A.fycd(EHE08.TiposSituacion.Persistente), 6)
    End Sub

    <Fact>
    Public Sub HormigonEHE08_ResistenciasYDeformaciones()
        Dim H As New EHE08.Hormigon With {.fck_Nmm2 = 25}
        Assert.Equal(2.565, H.fctm, 3)
        Assert.Equal(0.7 * H.fctm, H.fctk, 6)
        Assert.Equal(0.0035, H.ecu, 6)
        Assert.Equal(0.002, H.eco, 6)
        ' Ecm = 8500·(25+8)^(1/3)
        Assert.Equal(27264, H.Ecm_Nmm2, 0)
        ' Por encima de 50 N/mm² cambian εcu, λ y η
        H.fck_Nmm2 = 70
        Assert.Equal(0.0026 + 0.0144 * 0.3 ^ 4, H.ecu, 8)
        Assert.Equal(0.75, H.Lambda_DiagramaRectangular, 6)
        Assert.Equal(0.9, H.Eta_DiagramaRectangular, 6)
    End Sub

    <Fact>
    Public Sub Recubrimientos_PorAmbienteYVidaUtil()
        Dim H As New EHE08.Hormigon With {.fck_Nmm2 = 25, .AmbClaseGeneral = EHE08.Hormigon.TiposAmbiente.IIa, .VidaUtil = 50}
        Assert.Equal(15.0, H.RecMinimo_mm, 6)
        Assert.Equal(25.0, H.RecNominal_mm, 6)
        H.ControlEjecucion = EHE08.Hormigon.TiposControlEjecucion.Intenso
        Assert.Equal(20.0, H.RecNominal_mm, 6)
        H.VidaUtil = 100
        Assert.Equal(30.0, H.RecNominal_mm, 6)
        ' Recubrimiento fijado a mano: se devuelven los valores guardados
        H.FijarRecubrimientoManualmente = True
        H.RecMinimo_mm = 40
        H.RecMargen_mm = 0
        Assert.Equal(40.0, H.RecNominal_mm, 6)
        Assert.StartsWith("HA-25/B/20/IIa", H.Denominacion)
    End Sub

    <Fact>
    Public Sub Unidades_ConversionYUnidadDesconocida()
        Assert.Equal(1000.0, EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, 1, "N/mm2", "kN/m²"), 6)
        Assert.Equal(10.197, EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, 1, "N/mm2", "kg/cm2"), 3)
        Assert.Equal(24.517, EHE08.CalculaUnidades(EHE08.TiposUnidades.Densidad, 2500, "kg/m3", "kN/m3"), 3)
        Assert.Equal(10000.0, EHE08.CalculaUnidades(EHE08.TiposUnidades.Superficie, 1, "m", "cm"), 6)
        ' FUds rechaza una unidad cuando la conversión da 0
        Assert.Equal(0.0, EHE08.CalculaUnidades(EHE08.TiposUnidades.Fuerza, 1, "xx", "kN"), 6)
        Assert.Equal(0.0, EHE08.CalculaUnidades(EHE08.TiposUnidades.Longitud, 1, "m", ""), 6)
    End Sub

    <Fact>
    Public Sub CambioDeUnidades_RecalculaLosMateriales()
        Dim Col As New ColMateriales
        Dim HA As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08)
        Col.Add(HA)
        Dim E As Double = HA.E_Nmm2
        Assert.Equal(E * 1000, HA.E_ud, 3)
        Col.UdLongitud = "cm"
        Assert.Equal(E / 10, HA.E_ud, 6)
    End Sub

    <Fact>
    Public Sub HormigonAci_DensidadSeConservaAlGrabarYLeer()
        Dim H As New ACI08.Hormigon With {.Densidad_kg_m3 = 2400, .HormigonadoVertical = True, .VidaUtil = 100}
        Dim Lineas = H.Grabar().Replace(vbCrLf, vbLf).Split(Chr(10))
        Dim L As New ACI08.Hormigon
        Assert.True(L.Leer(Lineas))
        Assert.Equal(2400.0, L.Densidad_kg_m3, 6)
        Assert.True(L.HormigonadoVertical)
        Assert.Equal(100, L.VidaUtil)
    End Sub

    <Fact>
    Public Sub HormigonAci_FlexotraccionSegunElCanto()
        Dim H As New ACI08.Hormigon With {.fc_Nmm2 = 25}
        ' fctm,fl = max(1.6 − h/1000; 1)·fctm: h = 500 mm da 1.1·fctm; desde 600 mm, fctm
        Assert.Equal(1.1 * H.fctm, H.fctmfl(500), 6)
        Assert.Equal(H.fctm, H.fctmfl(800), 6)
    End Sub

    ' Hielo y deshielo (F) elegido tras sulfatos (S): el recubrimiento mínimo parte del de la clase sin definir
    ' (15 mm con f'c 25 y vida útil 50), que F3 sube a 25, y no se queda en los 35 de S.
    <Fact>
    Public Sub HormigonAci_RecubrimientoMinimoConHeladaTrasOtraClase()
        Dim H As New ACI08.Hormigon With {.AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.S_Sulfate}
        Assert.Equal(35.0, H.RecMinimo_mm, 6)
        H.AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.F_Freezing
        Assert.Equal(15.0, H.RecMinimo_mm, 6)
        H.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F3
        Assert.Equal(25.0, H.RecMinimo_mm, 6)
    End Sub

    <Fact>
    Public Sub Fluencia_CrecConElTiempo()
        Dim F As New EHE08.Fluencia With {.TIniFluencia = 28, .Humedad = 70, .AreaSeccion = 0.15, .Perimetro = 1.6}
        Dim Fi1 As Double = F.CalcularFluencia(100, 0, 0, 0)
        Dim Fi2 As Double = F.CalcularFluencia(10000, 0, 0, 0)
        Assert.True(Fi1 > 0)
        Assert.True(Fi2 > Fi1)
        Dim fi, eps, l, h, fs, b1, b2, b3, bd, bf, b0, b0s As Double
        Assert.True(F.Calcular(fi, eps, l, h, fs, b1, b2, b3, bd, bf, b0, b0s))
        ' Retracción (acortamiento) en ambiente normal; espesor ficticio λ·2A/u
        Assert.True(eps < 0)
        Assert.Equal(1.5 * 2 * 0.15 / 1.6, h, 6)
    End Sub

    <Fact>
    Public Sub Aceros_TensionElastoplasticaYRotura()
        Dim A As New EHE08.AceroPasivo
        Dim Rompe As Boolean
        Assert.Equal(200.0, A.Tension_Nmm2(EHE08.TiposSituacion.Persistente, True, 0.001, Rompe), 6)
        Assert.Equal(-A.fyd_Nmm2(), A.Tension_Nmm2(EHE08.TiposSituacion.Persistente, True, -0.005, Rompe), 6)
        Assert.False(Rompe)
        Assert.Equal(0.0, A.Tension_Nmm2(EHE08.TiposSituacion.Persistente, True, 0.02, Rompe), 6)
        Assert.True(Rompe)
        ' Dominios: tracción, 2, 3, 4, 5
        Assert.Equal(1, EHE08.CalculaDominio(-1, 45, 50, 0.0035, A.ey, A.EpsMax))
        Assert.Equal(2, EHE08.CalculaDominio(5, 45, 50, 0.0035, A.ey, A.EpsMax))
        Assert.Equal(3, EHE08.CalculaDominio(20, 45, 50, 0.0035, A.ey, A.EpsMax))
        Assert.Equal(4, EHE08.CalculaDominio(40, 45, 50, 0.0035, A.ey, A.EpsMax))
        Assert.Equal(5, EHE08.CalculaDominio(60, 45, 50, 0.0035, A.ey, A.EpsMax))
    End Sub
    ' El usuario ve el diagrama tensión-deformación del hormigón (parábola-rectángulo y rectangular).
    <Fact>
    Public Sub DiagramaHormigon_ParabolaRectanguloYRectangular()
        Dim H As New EHE08.Hormigon With {.fck_Nmm2 = 30}
        Dim fcd As Double = 30 / 1.5
        Dim Rompe As Boolean
        ' σ = fcd·[1 − (1 − ε/εc0)²] bajo εc0 = 2 ‰ y fcd hasta εcu = 3.5 ‰
        Assert.Equal(0.75 * fcd, H.TensionEnFibra_Nmm2(True, 0.5, 0.2, 0.1, 0.001), 6)
        Assert.Equal(fcd, H.TensionEnFibra_Nmm2(True, 0.5, 0.2, 0.1, 0.003), 6)
        Assert.Equal(0.0, H.TensionEnFibra_Nmm2(True, 0.5, 0.2, 0.1, 0.004, , , Rompe), 6)
        Assert.True(Rompe)
        ' Fuera de la zona comprimida, nada
        Assert.Equal(0.0, H.TensionEnFibra_Nmm2(True, 0.5, 0.2, 0.3, 0.002), 6)
        H.Diagrama = EHE08.Hormigon.Diagramas.EHE08_Rectangular
        Assert.Equal(0.16, H.X_ParteComprimida(0.5, 0.2), 6)
        Assert.Equal(fcd, H.TensionEnFibra_Nmm2(True, 0.5, 0.16, 0.1, 0.0005), 6)
    End Sub

    <Fact>
    Public Sub HormigonPretensado_SeGrabaYSeLeeConSusDosAceros()
        Dim Col As New ColMateriales
        Dim HP As New CMaterial(CMaterial.TipoMaterial.HormigonPretensado, "kN", "m", CMaterial.Normativas.Ehe08)
        HP.Nombre = "HP_40"
        ' Con coma decimal el punto de un Id no es un separador de miles
        HP.Id = "HP.40"
        HP.Hormigon.fck_Nmm2 = 40
        HP.AceroPasivo.fyk_Nmm2 = 500
        HP.AceroActivo.fyk_Nmm2 = 1500
        Col.Add(HP)
        Dim L As New ColMateriales
        Dim RespError As String = ""
        Assert.True(L.LeerContenidoArchivo(Col.TextoGrabarMateriales(22, False), RespError), RespError)
        Dim M As CMaterial = L.Item(1)
        Assert.Equal(CMaterial.TipoMaterial.HormigonPretensado, M.Tipo)
        Assert.Equal("HP.40", M.Id)
        Assert.Equal(40.0, M.Hormigon.fck_Nmm2, 6)
        Assert.Equal(500.0, M.AceroPasivo.fyk_Nmm2, 6)
        Assert.Equal(1500.0, M.AceroActivo.fyk_Nmm2, 6)
    End Sub
End Class
