Imports BelreMex.EHE08

''' <summary>
''' Reglas, ramas y caminos de error en los que descansan los cálculos: bandas de K por axil, cortante
''' sin armadura, datos que faltan, perímetro crítico, solapes, rotura en fisuración, cáliz y
''' ampliación de zapatas, y la activación, que sin licencia siempre queda en DEMO.
''' </summary>
Public Class ReglasTests

    Public Sub New()
        FijarCultura()
        ModFunciones.LeerConfiguracion()
    End Sub

    ''' <summary>K (EHE-08 44.2.3.1): 1 en tracción, 1 + σ/fcd hasta 0,25 fcd, 1,25 hasta 0,5 fcd, 2,5(1 − σ/fcd) hasta fcd, 0 más allá.</summary>
    <Fact>
    Public Sub CalculaK_BandasDelAxil()
        Dim M = MaterialHA(), Fcd = 25 / 1.5, S As Double
        Dim K = Function(Nd As Double) EHE08.ELU.Cortante.Calcula_K(Nd, 0, M, TiposSituacion.Persistente, 0.1, S)
        Assert.Equal(1, K(-100), 6)
        Assert.Equal(1, K(0), 6)
        Assert.Equal(1.25, K(0.4 * Fcd * 100), 6)
        Assert.Equal(2.5 * (1 - 0.8), K(0.8 * Fcd * 100), 6)
        Assert.Equal(0, K(1.1 * Fcd * 100), 6)
    End Sub

    <Fact>
    Public Sub Cortante_DatosQueFaltanYSinArmadura()
        Dim M = MaterialHA()
        Dim Info As New ToolStripStatusLabel
        Assert.False(EHE08.ELU.Cortante.Calcular(0, 0.5, 100, 0, M, TiposSituacion.Persistente, 10, True, False, 8, LInfo:=Info))
        Assert.Equal("Las dimensiones no son correctas", Info.Text)
        Assert.False(EHE08.ELU.Cortante.Calcular(0.3, 0.5, 300, 0, M, TiposSituacion.Persistente, 10, True, False, 0, LInfo:=Info))
        Assert.Equal("No se ha indicado el diámetro de los cercos", Info.Text)

        ' Sin armadura, fisurada: Vu2 = 0,18/γc·ξ·(100ρ fck)^(1/3)·b·d; si basta, canto ≤ 0,8 m no pide cercos
        Dim Necesaria As Boolean, Vu2 As Double
        Assert.True(EHE08.ELU.Cortante.Calcular(0.3, 0.5, 20, 0, M, TiposSituacion.Persistente, 10, False, False, 8, ArmaduraNecesaria:=Necesaria, RespVu2:=Vu2))
        Assert.Equal(0.18 / 1.5 * 1000 * (1 + Math.Sqrt(200 / 500.0)) * (100 * 10 / 1500.0 * 25) ^ (1 / 3) * 0.15, Vu2, 3)
        Assert.False(Necesaria)
        ' Canto mayor de 0,8 m: los cercos mínimos siguen siendo necesarios
        Assert.True(EHE08.ELU.Cortante.Calcular(0.3, 0.9, 20, 0, M, TiposSituacion.Persistente, 10, False, False, 8, ArmaduraNecesaria:=Necesaria))
        Assert.True(Necesaria)
    End Sub

    ''' <summary>
    ''' Axil de compresión (art. 44.2.3.2): 30×45, HA-25, Nd 500 kN → σ'cd = 500/(0,30·0,45) = 3,70 N/mm²,
    ''' que suma 0,15·σ'cd·b·d ≈ 75 kN a Vu2 y a Vcu; sin fisurar, σ'cd·fctd bajo la raíz.
    ''' </summary>
    <Fact>
    Public Sub Cortante_AxilDeCompresionSumaResistencia()
        Dim M = MaterialHA(), V0, VN As Double
        Dim V = Function(Nd As Double, ConArmadura As Boolean, NoFisuradas As Boolean)
                    Dim Vu2, Vcu As Double
                    EHE08.ELU.Cortante.Calcular(0.3, 0.45, 300, Nd, M, TiposSituacion.Persistente, 10, ConArmadura, NoFisuradas, 8,
                                                RespVu2:=Vu2, RespVcu:=Vcu)
                    Return If(ConArmadura, Vcu, Vu2)
                End Function
        Assert.Equal(75, V(500, False, False) - V(0, False, False), 3)
        Assert.Equal(75, V(500, True, False) - V(0, True, False), 3)
        V0 = V(0, False, True) : VN = V(500, False, True)
        Assert.Equal(1 + 500 / 0.135 / 1000 / M.Hormigon.fctd(TiposSituacion.Persistente), (VN / V0) ^ 2, 6)
    End Sub

    <Fact>
    Public Sub Punzonamiento_PerimetroSegunPosicion()
        Assert.Equal(0.6 + 0.3 + 2 * Math.PI * 0.25, EHE08.ELU.Punzonamiento.CalculaPerimetroCritico_m(0.3, 0.3, 0.25, "B"), 6)
        Assert.Equal(0.3 + 0.3 + Math.PI * 0.25, EHE08.ELU.Punzonamiento.CalculaPerimetroCritico_m(0.3, 0.3, 0.25, "e"), 6)
        Assert.Equal(0, EHE08.ELU.Punzonamiento.CalculaPerimetroCritico_m(0.3, 0.3, 0.25, "X"))
        Assert.Equal(0, EHE08.ELU.Punzonamiento.CalculaPerimetroCritico_m(0.3, 0, 0.25, "I"))
        Assert.Equal(999, EHE08.ELU.Punzonamiento.CoeficienteDeSeguridad(MaterialHA(), TiposSituacion.Persistente, 0.25, 0.005, 0.3, 0.3, "I", 0))
    End Sub

    <Fact>
    Public Sub Solapes_AlfaPorPorcentajeYCompresion()
        Assert.Equal(1, EHE08.Anclajes.AlfaSolape(1, 50, True))
        Assert.Equal(1.2, EHE08.Anclajes.AlfaSolape(1, 20, False))
        Assert.Equal(1.6, EHE08.Anclajes.AlfaSolape(1, 30, False))
        Assert.Equal(1.3, EHE08.Anclajes.AlfaSolape(2, 50, False))
        Assert.Equal(1.4, EHE08.Anclajes.AlfaSolape(2, 60, False))
        ' Longitud mínima de 15 cm para Ø pequeños
        Assert.Equal(15, EHE08.Anclajes.LongitudAnclajeRecto(6, MaterialHA(), 1))
    End Sub

    <Fact>
    Public Sub Fisuracion_RoturaCuandoSigmaSSuperaFyd()
        Using C As New CerradorDialogos
            Dim Rotura, Ok As Boolean, Wk As Double
            Assert.True(EHE08.ELS.Fisuracion.Calcular(0.3, 0.5, MaterialHA(), 1.3, 0.125, 1, 1, 30, 16, 6, "F", 300, 0,
                                                     RespRotura:=Rotura, RespWk_mm:=Wk, RespOk:=Ok))
            Assert.True(Rotura)
            Assert.Equal(10 ^ 6, Wk)
            Assert.False(Ok)
            Assert.StartsWith("MessageBoxForm: Rotura por acero insuficiente", C.Todo)
            Assert.False(EHE08.ELS.Fisuracion.Calcular(0, 0.5, MaterialHA(), 1.3, 0.125, 1, 1, 30, 16, 6, "F", 300, 0))
        End Using
    End Sub

    ''' <summary>
    ''' Cáliz: in situ no hay; interior con pilar de 0,40: empotramiento 1,2·0,40 = 0,48 → 0,50 m (a 5 cm),
    ''' profundidad 0,55; forzada 0,70 → empotramiento 0,65. La planta crece 5 cm por lado en cada paso.
    ''' </summary>
    <Fact>
    Public Sub Zapata_CalizYAmpliacion()
        Dim Z As New EHE08.Zapatas
        Dim Zap = Z.Zapatas.Add("Z1")
        Zap.Cuadrada = True
        Zap.PilaresZapata.Add("P", 0, 0, 0.4, 0.3, 1)
        Zap.TipoConexion = EHE08.Zapata.TipoDeConexion.InSitu
        Assert.Equal(0, Zap.ProfundidadCaliz_m)
        Zap.TipoConexion = EHE08.Zapata.TipoDeConexion.CalizInterior
        Assert.Equal(0.5, Zap.ProfundidadCalizEmp_m, 6)
        Assert.Equal(0.55, Zap.ProfundidadCaliz_m, 6)
        Zap.ProfundidadCalizForzado_m = 0.7
        Assert.Equal(0.65, Zap.ProfundidadCalizEmp_m, 6)
        Assert.Equal(0.7, Zap.ProfundidadCaliz_m, 6)

        ' Dimensiones mínimas: el canto llega a la profundidad del cáliz más 20 cm
        Assert.True(Zap.ComprobarDimensiones(1, 1, 0.5, 0, EHE08.Zapata.TipoDeConexion.CalizInterior, 0.4))
        Assert.Equal(0.9, Zap.Canto, 6)
        Dim L = Zap.GeometriaPlanta.AnchoMax()
        Assert.True(Zap.IncrementaZapata())
        Assert.Equal(L + 0.05, Zap.GeometriaPlanta.AnchoMax(), 6)
        Assert.Equal(L + 0.05, Zap.GeometriaPlanta.CantoMax(), 6)

        Zap.GeometriaPlanta.ColContornos(1).TipoContorno = JaldaFen.ClContorno.TiposContorno.Circular
        Assert.False(Zap.IncrementaZapata())
    End Sub

    ''' <summary>Sin sesión o sin licencia la activación es DEMO, que es también el valor por defecto.</summary>
    <Fact>
    Public Sub Activacion_SinLicenciaEsDemo()
        Dim A As ModActivacion.TipoActivacion = ModActivacion.TipoActivacion.Registrada
        Assert.False(ModActivacion.ComprobarActivacion(Nothing, A, True, False))
        Assert.Equal(ModActivacion.TipoActivacion.Demo, A)
        Assert.Equal(ModActivacion.TipoActivacion.Demo, CType(0, ModActivacion.TipoActivacion))
        Dim V1 = "", V2 = "", V3 = ""
        ModActivacion.gl_Activacion = ModActivacion.TipoActivacion.Demo
        Assert.True(ModFunciones.EsDemo(V1, V2, V3))
    End Sub
End Class
