Imports System.Globalization
Imports System.Threading

' El usuario comprueba el agotamiento por solicitaciones normales (ELU) de un rectángulo de 30x50 cm con 4Ø20,
' HA-25 y B 500 S, en situación persistente, comparado con valores calculados a mano.
Public Class ELUTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    ''' <summary>Rectángulo de 0.30 x 0.50 m con una barra Ø20 en cada esquina a 5 cm de los bordes.</summary>
    Friend Shared Function Rectangulo4Barras() As ClSeccion
        Dim S As New ClSeccion
        Dim HA As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08)
        HA.Hormigon.fck_Nmm2 = 25
        HA.AceroPasivo.fyk_Nmm2 = 500
        Dim B As New CMaterial(CMaterial.TipoMaterial.ArmaduraPasiva, "kN", "m", CMaterial.Normativas.Ehe08)
        B.AceroPasivo.fyk_Nmm2 = 500
        B.E_Nmm2 = B.AceroPasivo.Es_Nmm2 ' como al aceptar FAcero
        S.Material = HA
        S.ColContornos.Add("R", False, ClContorno.TiposContorno.Rectangular, 0.5, 0.3, 0, 0, 0, 0, HA, S.UdLon, Nothing, "")
        S.ColContornos.Add("B", True, ClContorno.TiposContorno.Redondos, 0.02, 2, 2, 0.2, 0.4, 0, B, S.UdLon, New __Sistema2D(0, 0.25, 0), "")
        S.CalcularPropiedades()
        Return S
    End Function

    <Fact>
    Public Sub Rectangulo4Barras_CompresionYTraccionPuras()
        Dim S As ClSeccion = Rectangulo4Barras()
        Dim MaxMin As ELU.Maximos
        Dim D = ELU.CalcularDiagrama(EHE08.TiposSituacion.Persistente, True, S, 0, ELU.TipoDiagrama.NoEsviadoMuy, False, , , 1, 100, 0, MaxMin)
        Assert.NotNull(D)
        Dim As_m2 As Double = 4 * Math.PI * 0.01 ^ 2
        ' Compresión pura: εc = 2 ‰ en toda la sección bruta (sin material a descontar); fcd = 25/1.5
        ' y el acero a Es·0.002 = 400 N/mm²
        Dim Nc As Double = 0.15 * 25 / 1.5 * 1000 + As_m2 * 400 * 1000
        ' Tracción pura: solo el acero, a fyd = 500/1.15
        Dim Nt As Double = -As_m2 * 500 / 1.15 * 1000
        Assert.Equal(Nc, MaxMin.N_Max, 0)
        Assert.Equal(Nt, MaxMin.N_Min, 0)
    End Sub

    ' Flexión simple (N = 0) en dominio 2-3: bloque rectangular 0.8x con fcd, 2Ø20 traccionados a
    ' fyd y los comprimidos en régimen elástico; el equilibrio da x ≈ 5.7 cm y Mu ≈ 115 m·kN.
    <Fact>
    Public Sub Rectangulo4Barras_FlexionSimple()
        Dim S As ClSeccion = Rectangulo4Barras()
        Dim MaxMin As ELU.Maximos
        Dim D = ELU.CalcularDiagrama(EHE08.TiposSituacion.Persistente, True, S, 0, ELU.TipoDiagrama.NoEsviadoMuy, False, , , 1, 100, 0, MaxMin)
        Dim Mu As Double = Double.NaN
        For i As Integer = 1 To D.GetUpperBound(1)
            If D(0, i - 1).N <= 0 And D(0, i).N > 0 Then
                Mu = D(0, i - 1).M_y + (D(0, i).M_y - D(0, i - 1).M_y) * (0 - D(0, i - 1).N) / (D(0, i).N - D(0, i - 1).N)
            End If
        Next
        Assert.InRange(Math.Abs(Mu), 110, 120)
    End Sub

    ' Rectángulo de HM-25 en una sección de material B 500 S: las barras sin material propio toman el acero de la
    ' sección y la curvatura última es la misma que si lo llevaran ellas.
    <Fact>
    Public Sub BarrasConElAceroDeLaSeccion_CurvaturaUltima()
        Dim Curvaturas As New List(Of Double)
        For Each Propio As Boolean In {True, False}
            Dim S As New ClSeccion
            Dim H As New CMaterial(CMaterial.TipoMaterial.Hormigon, "kN", "m", CMaterial.Normativas.Ehe08)
            Dim B As New CMaterial(CMaterial.TipoMaterial.ArmaduraPasiva, "kN", "m", CMaterial.Normativas.Ehe08)
            S.Material = B
            S.ColContornos.Add("R", False, ClContorno.TiposContorno.Rectangular, 0.5, 0.3, 0, 0, 0, 0, H, S.UdLon, Nothing, "")
            S.ColContornos.Add("B", True, ClContorno.TiposContorno.Redondos, 0.02, 2, 2, 0.2, 0.4, 0, If(Propio, B, Nothing), S.UdLon, New __Sistema2D(0, 0.25, 0), "")
            S.CalcularPropiedades()
            Curvaturas.Add(S.CurvaturaUltima_m(0, 0, 0.1, 0, 0, 0, 0, 0))
        Next
        Assert.Equal(Curvaturas(0), Curvaturas(1), 9)
    End Sub
End Class

' Ventana de solicitaciones normales (FSolicitacionesNormales) con las fuerzas en T y maximizada:
' todas sus unidades pasan a T, la cuantía va en % y el recuadro de la sección cabe en su panel.
Public Class VentanaELUTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    <Fact>
    Public Sub FuerzasEnT_UnidadesYRecuadroDeLaSeccion()
        Dim S As ClSeccion = ELUTests.Rectangulo4Barras()
        Dim Mats As New ColMateriales
        Mats.Add(S.Material)
        Mats.Add(S.ColContornos(2).Material)
        Using F As New FSolicitacionesNormales With {.z_Seccion = S, .z_Materiales = Mats, .z_EnT = True, .ShowInTaskbar = False, .WindowState = FormWindowState.Maximized}
            F.Show()
            Application.DoEvents()
            For Each Nombre In {"LNu", "LU_2"}
                Assert.Equal("T", F.Controls.Find(Nombre, True)(0).Text)
            Next
            For Each Nombre In {"LMu", "LMuz", "LU_3"}
                Assert.Equal("m·T", F.Controls.Find(Nombre, True)(0).Text)
            Next
            Assert.Equal("N (T)", CType(F.Controls.Find("LvContorno", True)(0), ListView).Columns(1).Text)
            ' La cuantía (LCuantia) es un tanto por ciento
            Assert.Equal("%", F.l_m_10.Text)
            ' Centrar encaja la sección en PictSeccion, que ha de verse entero
            Assert.True(F.PictSeccion.Parent.ClientRectangle.Contains(F.PictSeccion.Bounds))
        End Using
    End Sub
End Class
