''' <summary>
''' Flexión simple de secciones rectangulares y en T, pilares con pandeo y ménsula corta: cada
''' ventana con valores hechos a propósito, comparados con el equilibrio de la sección o con las
''' fórmulas de la EHE-08.
''' </summary>
Public Class ElementosTests

    Public Sub New()
        FijarCultura()
        ModFunciones.LeerConfiguracion()
    End Sub

    ''' <summary>
    ''' Sección 0,30 × 0,50 con Md 150 m·kN: la armadura de tracción equilibra el bloque de
    ''' compresiones (Us1 = As·fyd) y el momento (Md = Us1·(d − 0,4·x) con el diagrama rectangular).
    ''' </summary>
    <Fact>
    Public Sub Flexion_SeccionRectangular()
        Using C As New CerradorDialogos, F As New FFlexionSimpleT
            F.Show()
            F.TabSeccion.SelectedIndex = 0
            F.TAncho.Text = "0.3" : F.TCanto.Text = "0.5"
            F.CoDiametroT.Text = "16" : F.CoDiametroC.Text = "12"
            F.t_md.Text = "150"
            F.TSB_Calcular.PerformClick()
            Assert.True(C.Todo = "", C.Todo)
            Dim D = Num(F.P_d.Text), X = Num(F.P_Xfn.Text), As1 = Num(F.P_As1.Text), Us1 = Num(F.P_Us1.Text)
            Dim Fyd = 420 / 1.15, Fcd = 25 / 1.5
            Assert.Equal(As1 * Fyd / 10, Us1, 0)
            ' Bloque rectangular λ 0,8, η 1: x = d·(1 − √(1 − 2·Md/(fcd·b·d²)))/0,8
            Dim XHand = D * (1 - Math.Sqrt(1 - 2 * 150 / (Fcd * 1000 * 0.3 * D ^ 2))) / 0.8
            Assert.InRange(X, XHand * 0.97, XHand * 1.03)
            Assert.InRange(As1, Fcd * 1000 * 0.3 * 0.8 * XHand / Fyd * 10 * 0.97, Fcd * 1000 * 0.3 * 0.8 * XHand / Fyd * 10 * 1.03)
            Dim Dt = Num(F.CoDiametroT.Text) / 10
            Assert.True(Num(F.t_nt_0.Text) * Math.PI / 4 * Dt ^ 2 >= Num(F.p_asmax_0.Text) - 0.01,
                        F.t_nt_0.Text & " Ø" & F.CoDiametroT.Text & " As " & F.p_asmax_0.Text & " As1 " & F.P_As1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Flexion_SeccionT_ComoRectangularSiLaCabezaBasta()
        Using C As New CerradorDialogos, F As New FFlexionSimpleT
            F.Show()
            F.TabSeccion.SelectedIndex = 1
            F.t_st_0.Text = "1.0" : F.t_st_1.Text = "0.6" : F.t_st_2.Text = "0.15" : F.t_st_3.Text = "0.3"
            F.t_md.Text = "150"
            F.TSB_Calcular.PerformClick()
            Assert.True(C.Todo = "", C.Todo)
            Assert.Equal("Equivalente a sección rectangular", F.l_com.Text)
            Assert.True(Num(F.P_As1.Text) > 0)
        End Using
    End Sub

    ''' <summary>
    ''' Cabeza arriba, como se calcula: be 0,80, h 0,60, hf 0,15, bw 0,30, Md 250 → bloque de 0,8·x dentro
    ''' de la cabeza, Us = fcd·be·0,8·x. El mínimo mecánico (EHE-08 42.3.2) toma W1 de la fibra inferior
    ''' del alma: yG = (0,12·0,075 + 0,135·0,375)/0,255 = 0,2338 desde arriba, I = 0,008221 m⁴,
    ''' W1 = I/(0,60 − 0,2338) → As ≥ 0,25·W1/h·fcd/fyd = 4,27 cm² (6,68 con la cabeza abajo).
    ''' </summary>
    <Fact>
    Public Sub Flexion_SeccionT_CabezaArribaComoSeCalcula()
        Using C As New CerradorDialogos, F As New FFlexionSimpleT
            F.Show()
            F.TabSeccion.SelectedIndex = 1
            F.t_st_0.Text = "0.8" : F.t_st_1.Text = "0.6" : F.t_st_2.Text = "0.15" : F.t_st_3.Text = "0.3"
            F.CoDiametroT.Text = "16" : F.CoDiametroC.Text = "16"
            F.t_md.Text = "250"
            Assert.True(C.Todo = "", C.Todo)
            Dim D = Num(F.P_d.Text), Fyd = 420 / 1.15, Fcd = 25 / 1.5
            Dim X = D * (1 - Math.Sqrt(1 - 2 * 250 / (Fcd * 1000 * 0.8 * D ^ 2))) / 0.8
            Assert.Equal(Fcd * 1000 * 0.8 * 0.8 * X, Num(F.P_Us1.Text), 0)
            Assert.Equal(Fcd * 1000 * 0.8 * 0.8 * X / Fyd * 10, Num(F.P_As1.Text), 1)
            Dim I = 0.8 * 0.15 ^ 3 / 12 + 0.12 * (0.2338 - 0.075) ^ 2 + 0.3 * 0.45 ^ 3 / 12 + 0.135 * (0.375 - 0.2338) ^ 2
            Assert.Equal(0.25 * I / (0.6 - 0.2338) / 0.6 * Fcd / Fyd * 10000, Num(F.P_Asmm.Text), 1)
            ' El dibujo: la cara de arriba (v mínimo) mide be y la de abajo bw
            Dim K = CType(GetType(FFlexionSimpleT).GetField("_Seccion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), JaldaFen.ClSeccion).ColContornos(1)
            Dim V = Enumerable.Range(1, K.ColVertices.Count).Select(Function(N) K.ColVertices(N))
            Assert.Equal(0.8, 2 * V.Where(Function(P) P.V = V.Min(Function(Q) Q.V)).Max(Function(P) P.U), 6)
            Assert.Equal(0.3, 2 * V.Where(Function(P) P.V = V.Max(Function(Q) Q.V)).Max(Function(P) P.U), 6)
        End Using
    End Sub

    ''' <summary>EHE-08 64.1.2.1: T1d = Fvd·tgθ + Fhd, As = T1d/fyd (fyd ≤ 400), Ase por 0,20·Fvd.</summary>
    <Fact>
    Public Sub MensulaCorta_Tirantes()
        Using C As New CerradorDialogos, F As New FMensulaCorta
            F.Show()
            F.t_fvd.Text = "300" : F.t_fhd.Text = "50" : F.t_a.Text = "0.2" : F.t_d.Text = "0.45"
            F.t_d1.Text = "0.3" : F.t_h.Text = "0.5" : F.TApoyoSuperficie.Text = "400"
            F.o_t_0.Checked = True
            F.TSB_Calcular.PerformClick()
            Assert.True(C.Todo = "", C.Todo)
            Dim Fyd = Math.Min(420 / 1.15, 400)
            Assert.Equal(300 / 1.4 + 50, Num(F.LT1d.Text), 2)
            Assert.Equal((300 / 1.4 + 50) / Fyd * 10, Num(F.LAs.Text), 2)
            Assert.Equal(60, Num(F.LT2d.Text), 2)
            Assert.Equal(60 / Fyd * 10, Num(F.LAse.Text), 2)
        End Using
    End Sub

    ''' <summary>
    ''' Pilar de 4 m con N 1500 kN y M 60 m·kN desde 0,25 × 0,25: la sección crece hasta que pasan
    ''' pandeo y capacidad; los cercos son Ø ≥ Ø/4 y la separación ≤ 15·Ø y ≤ lado − 6 cm.
    ''' </summary>
    <Fact>
    Public Sub Pilar_DimensionadoConPandeo()
        Using C As New CerradorDialogos, F As New FPilares
            F.Show()
            F.t_axil_0.Text = "1500" : F.t_mom_0.Text = "60"
            F.t_ancho_ini.Text = "0.25" : F.t_canto_ini.Text = "0.25" : F.t_incr.Text = "0.05" : F.t_relac.Text = "1"
            F.TSB_Calcular.PerformClick()
            Assert.True(C.Todo.Contains("Dimensionado"), C.Todo)
            Dim B = Num(F.t_ancho.Text), H = Num(F.t_canto.Text), D = Num(F.CoDiametroC.Text)
            Dim N = 2 * Num(F.t_nrd_0.Text) + 2 * Num(F.t_nrd_1.Text) - 4
            Dim Fcd = 25 / 1.5, Fyc = 400
            ' Compresión simple: Nu = fcd·Ac + As·fyc,d ≥ Nd
            Assert.True(Fcd * B * H * 1000 + N * Math.PI / 4 * (D / 10) ^ 2 * Fyc / 10 >= 1500, C.Todo)
            Assert.True(Num(F.CoDiametroCercos.Text) >= Math.Max(D / 4, 6))
            Assert.True(Num(F.l_sep.Text) <= Math.Min(15 * D / 10, B * 100 - 6))
            ' En pantalla se ven el dibujo de la sección, el Md (pandeo) de la hipótesis I y su estado
            For Each Ctl As Control In {F.P1, F.l_md_0, F.l_ok_0}
                Using Bmp As New Bitmap(Ctl.Width, Ctl.Height)
                    Ctl.DrawToBitmap(Bmp, New Rectangle(Point.Empty, Bmp.Size))
                    Assert.True(Enumerable.Range(0, Bmp.Width * Bmp.Height).Any(Function(K) Bmp.GetPixel(K Mod Bmp.Width, K \ Bmp.Width).GetBrightness < 0.3), Ctl.Name)
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Pilar de 5 m con 1200/40 y 800/80 desde 0,30 × 0,30: con los Md de pandeo (131,4 con N 800) la
    ''' comprobación toma la armadura que se dibuja, n0 en las caras de ancho: 4Ø20 arriba y 4 abajo
    ''' (d' 0,04) dan a mano, bloque 0,8·x, x = 0,181, Mu = 149 m·kN; con 4Ø16, 114: basta Ø20,
    ''' 8Ø20 = 25,13 cm². El dibujo muestra esas 8 barras, 4 en cada cara de ancho.
    ''' </summary>
    <Fact>
    Public Sub Pilar_SeDibujaYCompruebaLaMismaArmadura()
        Using C As New CerradorDialogos, F As New FPilares
            F.Show()
            F.t_axil_0.Text = "1200" : F.t_mom_0.Text = "40" : F.t_axil_1.Text = "800" : F.t_mom_1.Text = "80"
            F.t_l.Text = "5"
            F.TSB_Calcular.PerformClick()
            Assert.True(C.Todo.Contains("Dimensionado"), C.Todo)
            Assert.Equal({"0.3", "0.3", "4", "2", "20"}, {F.t_ancho.Text, F.t_canto.Text, F.t_nrd_0.Text, F.t_nrd_1.Text, F.CoDiametroC.Text})
            Assert.Equal(8 * Math.PI, Num(F.l_as_0.Text), 2)
            Dim K = F.Secciones.Item(1).ColContornos(1)
            Assert.Equal(8, K.Armadura_Numero)
            Assert.Equal(8 * Math.PI, K.Armadura_As_cm2, 2)
            Dim Caras = Enumerable.Range(1, 8).GroupBy(Function(N) Math.Round(K(N).DistFibraSup_m, 3)).ToDictionary(Function(G) G.Key, Function(G) G.Count)
            Assert.Equal(New Dictionary(Of Double, Integer) From {{0.04, 4}, {0.26, 4}}, Caras)
            ' Al imprimir se comprueba con las cargas que hay en pantalla: con N 3000 esa armadura no basta
            ' ("No" a grabar el informe si llegara a abrirse el editor)
            F.t_axil_0.Text = "3000"
            C.Respuesta = DialogResult.No
            F.TSB_Imprimir.PerformClick()
            Assert.Equal("MAL DIMENSIONADO", F.LInformacion.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Diagrama N-M del pilar dimensionado (ventana de JaldaFen) impreso en la impresora PDF: la
    ''' acción (1500 kN, 60 m·kN) cae dentro del diagrama (CDS ≥ 1), como dijo el dimensionado.
    ''' </summary>
    <Fact>
    Public Sub Pilar_DiagramaNMImpreso()
        Dim Marca = "Pilar" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Inicio = Now.AddSeconds(-1)
        Using C As New CerradorDialogos, F As New FPilares
            Dim Impreso As Boolean
            C.AlAbrir = Function(D)
                            If D.GetType.Name <> "FSolicitacionesNormales" OrElse Impreso Then Return False
                            Impreso = True
                            Dim Campo = Function(N As String) D.GetType.GetField("_" & N, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(D)
                            CType(Campo("TTitulo"), TextBox).Text = Marca
                            CType(Campo("TSB_DiagramaImprimir"), ToolStripMenuItem).PerformClick()
                            Return False
                        End Function
            F.Show()
            F.t_axil_0.Text = "1500" : F.t_mom_0.Text = "60"
            F.t_ancho_ini.Text = "0.25" : F.t_canto_ini.Text = "0.25" : F.t_incr.Text = "0.05" : F.t_relac.Text = "1"
            F.TSB_Calcular.PerformClick()
            F.DiagramaNMMenuItem.PerformClick()
            Assert.True(Impreso, C.Todo)
            Dim Paginas As Integer
            Dim Texto = TextoDelPdf(Marca, Inicio, Paginas)
            Assert.NotNull(Texto)
            Dim Cds = Text.RegularExpressions.Regex.Match(Texto, "CDS1500\.0060\.00(\d+\.\d+)")
            Assert.True(Cds.Success, Texto)
            Assert.True(Num(Cds.Groups(1).Value) >= 1, Cds.Value)
        End Using
    End Sub
End Class
