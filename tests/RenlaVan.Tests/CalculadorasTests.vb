Imports BelreMex.EHE08

''' <summary>
''' Calculadoras de secciones de la ventana principal: cortante EHE-08 y apoyo simple, cortante ACI 318,
''' fisuración, punzonamiento, torsión (tras la comprobación de activación), solapes y anclajes, y Ka.
''' Cada una se abre (Show, no modal) con valores hechos a propósito y se compara con la fórmula a mano.
''' </summary>
Public Class CalculadorasTests

    Public Sub New()
        FijarCultura()
        ' Lo que hace FMain al cargar: los diámetros de barra disponibles.
        ModFunciones.LeerConfiguracion()
    End Sub

    <Fact>
    Public Sub Cortante_CalculaCortanteSinVentana_CercosYTraccionSegunArt44()
        ' b 0,30 m, d 0,50 m, Vrd 200 kN, As 10 cm², cercos Ø8 de 2 ramas, θ 45°, α 90°.
        Using C As New CerradorDialogos, F As New FCortante With {.EHE_Mat = MaterialHA(), .z_DiametroCerco_mm = 8}
            Dim Sep, Vsu, IncT As Double
            F.CalculaCortante(0.3, 0.5, True, 200, 0, 10, False, Sep, Vsu, IncT)
            Assert.True(C.Todo = "", C.Todo)
            Dim Xi = 1 + Math.Sqrt(200 / 500.0)
            Dim Vcu = 0.15 / 1.5 * 1000 * Xi * (100 * 25 * 10 / 1500.0) ^ (1 / 3) * 0.15
            Dim Fyad = Math.Min(CType(F.EHE_Mat.AceroPasivo, Acero).fyk_Nmm2 / 1.15, 400)
            Dim AAlfa = (200 - Vcu) / (0.9 * 0.5) / (Fyad / 10)  ' cm²/m
            Dim SHand = Math.PI / 4 * 0.8 ^ 2 * 2 * 100 / AAlfa ' cm
            Assert.Equal(SHand, Sep, 1)
            Assert.Equal(200 - Vcu, Vsu, 0)
            Assert.Equal(200 - (200 - Vcu) / 2, IncT, 0)
        End Using
    End Sub

    ''' <summary>
    ''' Sin armadura, sin fisurar (EHE-08 44.2.3.2.1.1): Vu2 = I·b/S·√(fctd² + σ'cd·fctd), con S = b·h²/8
    ''' del rectángulo, es decir 2·b·h/3·√(...). 0,30 × 0,50, HA-25: fctd = 0,21·25^(2/3)/1,5 = 1,197 N/mm²
    ''' → 119,70 kN; Nd 300 kN sin armadura longitudinal (σ'cd = 2 N/mm²) → 195,6 kN.
    ''' </summary>
    <Fact>
    Public Sub Cortante_SinArmaduraNoFisurada_Vu2()
        Using C As New CerradorDialogos, F As New FCortante With {.EHE_Mat = MaterialHA(), .z_DiametroCerco_mm = 8}
            Dim Fctd = 0.21 * 25 ^ (2 / 3) / 1.5
            F.CalculaCortante(0.3, 0.5, False, 100, 0, 0, False)
            Assert.True(F.RaNoFisuradas.Checked)
            Assert.Equal(2 / 3 * 0.3 * 0.5 * Fctd * 1000, Num(F.P_Vu2a.Text), 2)
            F.CalculaCortante(0.3, 0.5, False, 100, 300, 0, False)
            Assert.Equal(2 / 3 * 0.3 * 0.5 * Math.Sqrt(Fctd ^ 2 + 2 * Fctd) * 1000, Num(F.P_Vu2a.Text), 1)
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub

    <Fact>
    Public Sub ApoyoSimple_TraccionAnclada()
        Using C As New CerradorDialogos, F As New FApoyos
            F.Show()
            ' Vd 200, Vsu 141,65: T = 129,18 kN; As = T/fyd, no menos que Vd/2/fyd (mínima)
            F.TVd_kN.Text = "200" : F.TVs_kN.Text = "141.65" : F.TTetaGrados.Text = "45" : F.TAlfaGrados.Text = "90"
            F.BCalcular.PerformClick()
            Dim Fyd = CType(F.z_MaterialArmadura.AceroPasivo, Acero).fyk_Nmm2 / 1.15
            Assert.Equal(129.18, Num(F.LIncT.Text), 2)
            Assert.Equal(129.175 / Fyd * 10, Num(F.LAs.Text), 2)
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub

    <Fact>
    Public Sub CortanteAci_VcVsYCercos()
        Using C As New CerradorDialogos, F As New FCortanteAci
            F.Show()
            F.TVu_kN.Text = "300" : F.Tbw_m.Text = "0.3" : F.Td_m.Text = "0.5"
            F.BCalcular.PerformClick()
            Dim Fc = F.z_Material.HormigonAci.fc_Nmm2
            Dim Fy = CType(F.z_Material.AceroPasivo, Acero).fyk_Nmm2
            Dim Vc = 0.17 * Math.Sqrt(Fc) * 0.3 * 0.5 * 1000
            Dim Vs = 300 / 0.75 - Vc
            Assert.Equal(Vc, Num(F.LVc.Text), 1)
            Assert.Equal(Vs, Num(F.LVs.Text), 1)
            Assert.Equal(Vs * 1000 / Fy / 0.5 / 100, Num(F.LAsv.Text), 2)
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub

    ''' <summary>
    ''' Pretensado con Lx 0 (sin longitud de transferencia, ACI 318-08 11.3.3.2): fpc = Pinf/A =
    ''' 1000/0,2 = 5 N/mm² entero, Vcw = (0,29·√f'c + 0,3·fpc)·bw·dp.
    ''' </summary>
    <Fact>
    Public Sub CortanteAci_PretensadoSinLongitudDeTransferencia()
        Using C As New CerradorDialogos, F As New FCortanteAci
            F.z_Material = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonPretensado, "kN", "m", BelreMex.CMaterial.Normativas.Aci08)
            F.Show()
            F.TVu_kN.Text = "300" : F.Tbw_m.Text = "0.3" : F.Td_m.Text = "0.5"
            F.ChPretensado.Checked = True
            F.TAps.Text = "10" : F.Tdp_m.Text = "0.45" : F.TMu_mkN.Text = "100" : F.TMd_mkN.Text = "20"
            F.TAchf_m2.Text = "0.2" : F.TYchf_m.Text = "0.3" : F.TIchf_m4.Text = "0.01" : F.TPinf_kN.Text = "1000"
            F.Tdb_mm.Text = "12.7" : F.TLx_m.Text = "0"
            F.BCalcular.PerformClick()
            Dim Fc = F.z_Material.HormigonAci.fc_Nmm2
            Assert.Equal((0.29 * Math.Sqrt(Fc) + 0.3 * 5) * 0.3 * 0.45 * 1000, Num(F.LVcw.Text), 1)
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub

    <Fact>
    Public Sub Fisuracion_AberturaWkSegunArt49()
        Using C As New CerradorDialogos, F As New FFisuracion
            F.Show()
            F.o_esf_0.Checked = True
            F.t_ancho.Text = "0.3" : F.t_canto.Text = "0.5" : F.t_As.Text = "8.04" : F.t_rec.Text = "30"
            F.CoDiametroT.Text = "16" : F.t_s.Text = "6" : F.T_Mk.Text = "80" : F.T_Nk.Text = "0"
            F.ChIndirectas.Checked = False : F.ChLargaDuracion.Checked = False
            F.BCalcular.PerformClick()
            Assert.True(C.Todo = "", C.Todo)
            Dim Ac = (3 + 7.5 * 1.6) * 30
            Dim Sm = 2 * 3 + 0.2 * 6 + 0.4 * 0.125 * 1.6 * Ac / 8.04
            Dim Mfis = 1.1 * 0.3 * 25 ^ (2 / 3) * 1000 * (0.3 * 0.5 ^ 3 / 12) / 0.25
            Dim Z = (50 - 3 - 1.6) / 100
            Dim SigS = 80 / 0.8 / Z / 0.000804 / 1000, SigSr = Mfis / 0.8 / Z / 0.000804 / 1000
            Dim Esm = SigS / 200000 * (1 - (SigSr / SigS) ^ 2)
            Assert.Equal(Ac, Num(F.LAcEficaz.Text), 2)
            Assert.Equal(Sm, Num(F.LSm.Text), 2)
            Assert.Equal(Mfis, Num(F.LMfis.Text), 1)
            Assert.Equal(1.3 * Sm * Esm * 10, Num(F.LWk.Text), 3)
            Assert.StartsWith("CUMPLE", F.LResultado.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Punzonamiento_PilarInterior()
        Using C As New CerradorDialogos, F As New FPunzonamiento
            F.Show()
            F.t_a.Text = "0.3" : F.t_b.Text = "0.3" : F.t_d.Text = "0.2" : F.t_Fsd.Text = "400" : F.t_Cuantia.Text = "5"
            F.BCalcular.PerformClick()
            Assert.True(C.Todo = "", C.Todo)
            Dim U1 = 1.2 + 4 * Math.PI * 0.2
            ' ξ = 2: τrd = 0,557 queda bajo el mínimo 0,075/γc·ξ^1,5·fcv^0,5 = 0,707, que rige (τsd 0,62)
            Dim Trd = 0.075 / 1.5 * 2 ^ 1.5 * 5
            Dim Tsd = 400 * 1.15 * 1000 / (U1 * 1000) / 200
            Assert.Equal(U1, Num(F.LU1.Text), 3)
            Assert.Equal(Trd, Num(F.LTrd.Text), 3)
            Assert.Equal(Tsd, Num(F.LTsd.Text), 3)
            Assert.StartsWith("CUMPLE", F.LResultado.Text)
        End Using
    End Sub

    ''' <summary>
    ''' La torsión está bloqueada en DEMO (FTorsion no calcula): la prueba empieza tras la comprobación,
    ''' en EHE08.ELU.Torsion y el K del axil que usa.
    ''' </summary>
    <Fact>
    Public Sub Torsion_EspesorEficazYK()
        Assert.Equal(0.12 / 1.4, EHE08.ELU.Torsion.EspesorEficaz_he_m(0.12, 1.4, 0.03, False, 0), 6)
        Assert.Equal(0.1, EHE08.ELU.Torsion.EspesorEficaz_he_m(0.12, 1.4, 0.05, False, 0), 6)
        Assert.Equal(0.05, EHE08.ELU.Torsion.EspesorEficaz_he_m(0.12, 1.4, 0.03, True, 0.05), 6)
        Dim Sigma As Double
        ' Nd 300 kN en 0,15 m²: σ'cd = 2 N/mm² ≤ 0,25·fcd → K = 1 + σ'cd/fcd
        Assert.Equal(1 + 2 / (25 / 1.5), EHE08.ELU.Cortante.Calcula_K(300, 0, MaterialHA(), TiposSituacion.Persistente, 0.15, Sigma), 6)
        Assert.Equal(2, Sigma, 6)
    End Sub

    <Fact>
    Public Sub Anclajes_LongitudBasicaYSolape()
        Using C As New CerradorDialogos, F As New FSolapesAnclajes
            F.Show()
            F.o_pos_0.Checked = True : F.o_esf_0.Checked = True : F.o_d_0.Checked = True : F.o_pp_3.Checked = True
            F.CoDiametro.Text = "16"
            ' HA-25 con el acero de fyk 420 del material por defecto: m = 15, Ø 1,6 cm
            Dim Fyk = CType(F.EHE_Mat.AceroPasivo, Acero).fyk_Nmm2
            Dim Lb = Math.Max(15 * 1.6 ^ 2, Fyk / 20 * 1.6)
            Assert.Equal(Lb, Num(F.P_L.Text), 2)
            Assert.Equal(1.8 * Lb, Num(F.P_Solape.Text), 2)
            F.o_pos_1.Checked = True
            Assert.Equal(Math.Max(1.4 * 15 * 1.6 ^ 2, Fyk / 14 * 1.6), Num(F.P_L.Text), 2)
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub

    <Fact>
    Public Sub Ka_EmpujeActivo()
        Using C As New CerradorDialogos, F As New FKa
            F.Show()
            F.t_beta.Text = "0" : F.t_fi.Text = "30"
            Assert.Equal(1 / 3, F.Ka, 4)
            F.t_beta.Text = "10"
            Dim Fi = Math.PI / 6, Be = Math.PI / 18
            Dim KaH = (Math.Cos(Fi) / (1 + Math.Sqrt(Math.Sin(Fi) * Math.Sin(Fi - Be) / Math.Cos(Be)))) ^ 2
            Assert.Equal(KaH, F.Ka, 4)
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub
End Class
