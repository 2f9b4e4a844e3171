Imports System.IO
Imports System.Reflection

''' <summary>
''' Dimensionado tras el cálculo: zapatas bajo los apoyos (RenlaVan.EHE08.Zapatas), armado de
''' soportes (FArmadoSoportes, diagrama N-M de JaldaFen) y vigas a flexión a RenlaVan (.FLX).
''' Empiezan tras la comprobación de la clave: el modelo se lee con LeerArchivoAscii y se calcula
''' con FCalcular.
''' </summary>
Public Class DimensionadoTests

    Public Sub New()
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    ''' <summary>
    ''' Pilar de 3 m (Z hacia abajo, como el peso: nudo 1 en la base, empotrado, a Z = 3; nudo 2 en
    ''' la cabeza, a Z = 0) con una carga PZ en cabeza (positiva hacia abajo) y, si se da, otra PX;
    ''' la combinación 1 es para soportes y zapatas.
    ''' </summary>
    Private Shared Function Pilar(PZ As Double, Optional PX As Double = 0) As ClEstructura
        Dim Cargas As String = ">CASE NAME TYPE" & vbCrLf & " 1 Cabeza _" & vbCrLf & ">CASE PZ NODE" & vbCrLf & " 1 " & PZ & " 2"
        If PX <> 0 Then Cargas &= vbCrLf & ">CASE PX NODE" & vbCrLf & " 1 " & PX & " 2"
        Dim Combi As String = "* COMBINATIONS" & vbCrLf & ">COMBI NAME DIM_COLUMNS DIM_FOUNDATION TYPE PDELTA" & vbCrLf &
                              " 1 ELU 1 1 ELU-P 0" & vbCrLf & ">COMBI CASE COEF MAIN" & vbCrLf & " 1 1 1 1"
        Dim E = LeerModelo(Modelo(" 1 0 0 3" & vbCrLf & " 2 0 0 0", " 1 1 2 1 0", " 1 1 1 1 1 1 1", Cargas, Combi))
        Assert.Empty(Calcular(E))
        Return E
    End Function

    ''' <summary>Da a la sección 1 el contorno de un rectángulo de 0,30 x 0,50 m de HA-25 con 4Ø20 en las esquinas.</summary>
    Private Shared Sub SeccionHormigon(E As ClEstructura, Optional ConBarras As Boolean = True)
        Dim S As JaldaFen.ClSeccion = E.ColSeccion(1)
        Dim HA As New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
        HA.Hormigon.fck_Nmm2 = 25
        HA.AceroPasivo.fyk_Nmm2 = 500
        Dim B As New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.ArmaduraPasiva, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
        B.AceroPasivo.fyk_Nmm2 = 500
        B.E_Nmm2 = B.AceroPasivo.Es_Nmm2
        S.Material = HA
        S.ColContornos.Add("R", False, JaldaFen.ClContorno.TiposContorno.Rectangular, 0.5, 0.3, 0, 0, 0, 0, HA, S.UdLon, Nothing, "")
        If ConBarras Then S.ColContornos.Add("B", True, JaldaFen.ClContorno.TiposContorno.Redondos, 0.02, 2, 2, 0.2, 0.4, 0, B, S.UdLon, New JaldaFen.__Sistema2D(0, 0.25, 0), "")
        S.CalcularPropiedades()
    End Sub

#Region "Zapatas"

    ''' <summary>Genera la zapata del nudo 1 (FZapatas aceptado con sus valores) y le pasa las reacciones.</summary>
    Private Shared Function ZapataEnLaBase(E As ClEstructura) As RenlaVan.EHE08.Zapata
        SeccionHormigon(E)
        E.ColNudos(1).Selected = True
        E.ColNudos.Hay_seleccion = True
        Dim f1 = AlAbrirse(Of FZapatas)(Sub(f) f.DialogResult = DialogResult.OK)
        Dim f2 = AlAbrirse(Of MITEVEX.FListaMensajes)(Sub(f) f.Close())
        E.GenerarZapatas()
        SinFallo(f1) : SinFallo(f2)
        Assert.Equal(1, E.Zapatas.Zapatas.Count)
        Assert.True(E.GeneraAccionesEnZapatas())
        Return E.Zapatas.Zapatas(1)
    End Function

    <Fact>
    Public Sub Zapata_SeDimensionaBajoLaReaccionConLaTensionAdmisible()
        Dim E = Pilar(1000)
        Dim Z = ZapataEnLaBase(E)
        ' La zapata recibe el axil del pilar como compresión
        Assert.Equal(1, Z.Hipotesis.Count)
        Assert.Equal(1000, Z.Hipotesis(1).Pilar_N(1), 3)
        E.Zapatas.TensionAdm_kg_cm2 = 2
        E.Zapatas.EspesorTierras_m = 0
        E.Zapatas.EspesorSolera_m = 0
        Dim Lineas As New List(Of String)
        Dim f = AlAbrirse(Of MITEVEX.FListaMensajes)(Sub(x)
                                                          For Each l In x.Lista.Items : Lineas.Add(CStr(l)) : Next
                                                          x.Close()
                                                      End Sub)
        Dim Ok = E.Zapatas.Dimensionar_(True, False)
        SinFallo(f)
        Assert.True(Ok, String.Join(" | ", Lineas))
        ' Cuadrada, el menor lado (en pasos de 5 cm) con (N + peso propio) / B² <= 2 kg/cm²
        Dim C = Z.GeometriaPlanta.ColContornos(1)
        Dim B As Double = C.D(1)
        Assert.Equal(B, C.D(2), 6)
        Dim Sigma As Double = 2 * 98.0665
        Dim PesoPorM2 As Double = 25 * Z.Canto
        Assert.True(1000 / B ^ 2 + PesoPorM2 <= Sigma)
        Assert.True(1000 / (B - 0.05) ^ 2 + PesoPorM2 > Sigma)
        Assert.InRange(Z.Res_TensionMedia_kg_cm2(1), (1000 / B ^ 2 + PesoPorM2) / 98.0665 - 0.01, (1000 / B ^ 2 + PesoPorM2) / 98.0665 + 0.01)
    End Sub

    <Fact>
    Public Sub Zapata_SoloLasCombinacionesParaZapatasSonHipotesis_YSinZapatasNoHayAcciones()
        Dim E = Pilar(1000)
        E.ColCombi(1).DimZapatas = False
        Assert.False(New ClEstructura().GeneraAccionesEnZapatas())
        Dim Z = ZapataEnLaBase(E)
        Assert.Equal(0, Z.Hipotesis.Count)
    End Sub

    <Fact>
    Public Sub Zapata_UnNudoConZapataNoSeGeneraDosVeces()
        Dim E = Pilar(1000)
        ZapataEnLaBase(E)
        Dim Lineas As New List(Of String)
        Dim f = AlAbrirse(Of MITEVEX.FListaMensajes)(Sub(x)
                                                          For Each l In x.Lista.Items : Lineas.Add(CStr(l)) : Next
                                                          x.Close()
                                                      End Sub)
        E.GenerarZapatas()
        SinFallo(f)
        Assert.Equal(1, E.Zapatas.Zapatas.Count)
        Assert.Contains("El nudo 1 ya tiene zapata", Lineas)
    End Sub

#End Region

#Region "Soportes"

    ''' <summary>
    ''' Abre FArmadoSoportes sobre la estructura calculada y pulsa 1.- Esfuerzos, 2.- Efecto 2º
    ''' orden y 3.- Calcular (comprobar la sección con su armado); devuelve la ventana abierta.
    ''' </summary>
    Private Shared Function ComprobarSoportes(E As ClEstructura, Optional SegundoOrden As Integer = 2, Optional Preparar As Action(Of FArmadoSoportes) = Nothing) As FArmadoSoportes
        Dim F As New FArmadoSoportes With {.Estr = E}
        F.Show()
        Application.DoEvents()
        If Preparar IsNot Nothing Then Preparar(F)
        Select Case SegundoOrden
            Case 0 : F.OSegundoOrden_0.Checked = True
            Case 1 : F.OSegundoOrden_1.Checked = True
        End Select
        Llamar(F, "BEsfuerzos_Click", Nothing, EventArgs.Empty)
        Llamar(F, "BSegundoOrden_Click", Nothing, EventArgs.Empty)
        Llamar(F, "BAsignarArmado_Click", Nothing, EventArgs.Empty)
        Return F
    End Function

    Private Shared Function Columna(F As FArmadoSoportes, Nombre As String) As Integer
        For Each C As ColumnHeader In F.LV.Columns
            If C.Text = Nombre Then Return C.Index
        Next
        Throw New Exception("Sin columna " & Nombre)
    End Function

    <Fact>
    Public Sub Soporte_SeComprueba_ConElDiagramaNM()
        ' 30x50 con 4Ø20: Nu ≈ 0,15·25/1,5 + 12,57 cm²·400 N/mm² ≈ 3000 kN en compresión centrada
        For Each Caso In {New With {.N = -1000.0, .Cumple = True}, New With {.N = -5000.0, .Cumple = False}}
            ' En la lista el axil de compresión es negativo
            Dim E = Pilar(-Caso.N)
            SeccionHormigon(E)
            Dim F = ComprobarSoportes(E)
            Try
                ' Un pilar, una combinación, dos extremos y máximo y mínimo de N, My y Mz, dos veces
                Assert.Equal(24, F.LV.Items.Count)
                Dim CN = Columna(F, "Nd"), CA = Columna(F, "Armado")
                For Each It As ListViewItem In F.LV.Items
                    Assert.Equal(Caso.N, TallaVik.Extensiones.A_Double(It.SubItems(CN).Text, False), 1)
                    Assert.Equal(Caso.Cumple, It.SubItems(CA).Text = "Cumple")
                Next
            Finally
                F.Close()
            End Try
        Next
    End Sub

    <Fact>
    Public Sub Soporte_SegundoOrden_AproximadoAumentaElMomento_YSinMetodoSeQuedaElDelCalculo()
        ' 20 kN en cabeza: 60 m·kN en la base
        Dim E = Pilar(1000, 20)
        SeccionHormigon(E)
        ' Lp = 2,5·3 m: esbelteces de 52 y 87, entre 35 y 100 en los dos planos
        E.ColBarras(1).Betay = 2.5
        E.ColBarras(1).Betaz = 2.5
        Dim F = ComprobarSoportes(E, 2)
        Dim F0 = ComprobarSoportes(E, 0)
        Try
            Dim Base As ListViewItem = Nothing, Base0 As ListViewItem = Nothing
            For Each It As ListViewItem In F.LV.Items
                If It.SubItems(Columna(F, "Extremo")).Text = "Nudo 1" Then Base = It : Exit For
            Next
            For Each It As ListViewItem In F0.LV.Items
                If It.SubItems(Columna(F0, "Extremo")).Text = "Nudo 1" Then Base0 = It : Exit For
            Next
            Dim Mp = Function(FF As FArmadoSoportes, It As ListViewItem, Col As String) Math.Abs(TallaVik.Extensiones.A_Double(It.SubItems(Columna(FF, Col)).Text, False))
            ' Sin método: los momentos del cálculo matricial
            Assert.Equal(Mp(F0, Base0, "Myd"), Mp(F0, Base0, "Mpy"), 3)
            ' La longitud de pandeo es la del pilar (3 m), en metros
            Assert.Equal(3, TallaVik.Extensiones.A_Double(Base.SubItems(Columna(F, "Ly")).Text, False), 6)
            ' Con el método aproximado, en el plano de flexión N·(e1 + ea) es mayor que el momento del cálculo y finito
            Dim Mmax = Math.Max(Mp(F, Base, "Mpy"), Mp(F, Base, "Mpz"))
            Dim M1 = Math.Max(Mp(F, Base, "Myd"), Mp(F, Base, "Mzd"))
            Assert.Equal(60, M1, 3)
            Assert.InRange(Mmax, M1 + 0.001, 1000 * 1)
        Finally
            F.Close() : F0.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Soporte_IncrementarEsfuerzos_LosMomentosDeSegundoOrdenLosSiguen()
        Dim E = Pilar(1000, 20)
        SeccionHormigon(E)
        Dim F = ComprobarSoportes(E, 2)
        Try
            ' Selección > Incrementar esfuerzos, por 2, en todas las líneas
            For Each It As ListViewItem In F.LV.Items
                It.Selected = True
            Next
            Dim v = AlAbrirse(Of MITEVEX.XF_Inputbox)(Sub(I)
                                                         I.Respuesta = "2"
                                                         I.DialogResult = DialogResult.OK
                                                     End Sub)
            Llamar(F, "MeIncEsfuerzos_Click", Nothing, EventArgs.Empty)
            SinFallo(v)
            ' El momento de 2º orden nunca es menor que el del cálculo ya incrementado
            Dim Mp = Function(It As ListViewItem, Col As String) Math.Abs(TallaVik.Extensiones.A_Double(It.SubItems(Columna(F, Col)).Text, False))
            For Each It As ListViewItem In F.LV.Items
                Assert.True(Mp(It, "Mpy") >= Mp(It, "Myd") - 0.01, "Mpy " & Mp(It, "Mpy") & " con Myd " & Mp(It, "Myd"))
                Assert.True(Mp(It, "Mpz") >= Mp(It, "Mzd") - 0.01, "Mpz " & Mp(It, "Mpz") & " con Mzd " & Mp(It, "Mzd"))
            Next
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Soporte_ClicDerechoEnResumen_MuestraElMenuDeResumen()
        Dim E = Pilar(1000)
        SeccionHormigon(E)
        Dim F = ComprobarSoportes(E)
        Try
            Llamar(F, "BResumen_MouseDown", F.BResumen, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            ' El menú del resumen a la vista con sus dos opciones, que abren su lista; la tercera sigue oculta
            Dim Menu = F._MeResumenArmado_0.Owner
            Assert.True(Menu.Visible)
            Assert.True({F._MeResumenArmado_0, F._MeResumenArmado_1}.All(Function(i) i.Owner Is Menu AndAlso i.Available))
            Assert.False(F._MeResumenArmado_2.Available)
            Dim Titulo As String = Nothing
            Dim v = AlAbrirse(Of FListaLv)(Sub(L)
                                               Titulo = L.Text
                                               L.Close()
                                           End Sub)
            F._MeResumenArmado_0.PerformClick()
            SinFallo(v)
            Assert.EndsWith(F._MeResumenArmado_0.Text, Titulo)
        Finally
            F.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Dimensionar con dos tipos de armado (4Ø12 de orden 1 y 4Ø25 de orden 2) la sección de hormigón
    ''' sin barras: se toma el primero que cumple los parámetros y el diagrama N-M.
    ''' </summary>
    Private Shared Function Dimensionar(N As Double, Optional CuantiaMinima As Double = 0) As FArmadoSoportes
        Dim E = Pilar(N)
        SeccionHormigon(E, False)
        Return ComprobarSoportes(E, 2, Sub(F)
                                           Dim Campo = Function(Nombre As String) GetType(FArmadoSoportes).GetField(Nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)
                                           Dim Tipos = CType(Campo("ColTipos"), JaldaFen.ColPilarTipoArmado)
                                           Tipos.Add("4D12", 1, 2, 2, 12, 0, 0, 0, 0, 0, 5)
                                           Tipos.Add("4D25", 2, 2, 2, 25, 0, 0, 0, 0, 0, 5)
                                           CType(Campo("FAP"), JaldaFen.FPilaresArmadoParametros).AsMinimo = CuantiaMinima
                                           CType(F.Controls.Find("RaArmadoDimensionar", True)(0), RadioButton).Checked = True
                                       End Sub)
    End Function

    <Fact>
    Public Sub Soporte_Dimensionar_TomaElPrimerTipoQueCumple_ParametrosYDiagrama()
        ' 1000 kN: basta el de orden 1; con cuantía mínima del 4 ‰ el 4Ø12 (3 ‰ de 30x50) no vale
        ' y se toma el 4Ø25 (13 ‰); con 5000 kN ninguno
        For Each Caso In {New With {.N = 1000.0, .Cuantia = 0.0, .Orden = "1"}, New With {.N = 1000.0, .Cuantia = 4.0, .Orden = "2"},
                          New With {.N = 5000.0, .Cuantia = 0.0, .Orden = ""}}
            Dim F = Dimensionar(Caso.N, Caso.Cuantia)
            Try
                Dim CO = Columna(F, "Orden"), CA = Columna(F, "Armado")
                For Each It As ListViewItem In F.LV.Items
                    Assert.Equal(Caso.Orden, It.SubItems(CO).Text)
                    Assert.Equal(Caso.Orden <> "", It.SubItems(CA).Text = "Cumple")
                Next
            Finally
                F.Close()
            End Try
        Next
    End Sub

    <Fact>
    Public Sub Soporte_ExportarListado_EscribeLasFilas()
        Dim E = Pilar(1000)
        SeccionHormigon(E)
        Dim F = ComprobarSoportes(E)
        Try
            Dim Archivo As String = Path.Combine(CarpetaTemporal(), "soportes.txt")
            Assert.True(MITEVEX.Form.Control.LV.ExportarArchivo(F.LV, Archivo))
            Dim Lineas = File.ReadAllLines(Archivo)
            Assert.Equal(F.LV.Items.Count + 1, Lineas.Length)
            Assert.Contains("Cumple", Lineas(1))
        Finally
            F.Close()
        End Try
    End Sub

#End Region

#Region "Vigas a RenlaVan"

    <Fact>
    Public Sub VigaAFlexion_ArchivoFLX_LoLeeRenlaVan()
        Dim E = LeerModelo(CalculoTests.VigaBiapoyada(NPI:=4))
        Assert.Empty(Calcular(E))
        E.ColBarras(1).Selected = True
        E.HipotesisActualTipo = 0
        E.HipotesisActualNumero = 1
        Dim Archivo As String = Path.Combine(CarpetaTemporal(), "viga.FLX")
        Dim f = AlAbrirse(Of MITEVEX.FUtilMensajes)(Sub(x) x.Close())
        Assert.True(E.GrabarArchivoArmadoFlexion(Archivo))
        SinFallo(f)

        Dim V As New RenlaVan.FVigas
        Try
            Assert.True(CBool(Llamar(V, "LeerArchivo", Archivo)))
            Dim Campo = Function(n As String) V.GetType.GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(V)
            Assert.Equal(1, CInt(Campo("NBarras")))
            Dim B As Object = CType(Campo("Barras"), Array).GetValue(1)
            Dim Dato = Function(n As String) B.GetType.GetField(n).GetValue(B)
            Assert.Equal(6, CDbl(Dato("L")), 6)
            ' 5 puntos (NPI = 4): 0, 1,5, 3, 4,5 y 6 m; qL²/8 = 45 en el centro y qL/2 = 30 en el apoyo
            Assert.Equal(5, CInt(Dato("NPuntos")))
            Assert.Equal(3, CType(Dato("Cxp"), Double())(3), 6)
            Assert.Equal(45, Math.Abs(CType(Dato("MdpMax"), Double())(3)), 3)
            Assert.Equal(30, Math.Abs(CType(Dato("QdpMax"), Double())(1)), 3)
            ' Las secciones van detrás, en el formato de JaldaFen
            Assert.Equal(1, CType(Campo("Secciones"), JaldaFen.ColSecciones).Count)
        Finally
            V.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub VigaAFlexion_BarrasAlineadasFormanUnGrupo_YSinNombreNoSeGraba()
        ' Dos vanos de 3 m en línea (1-2-3)
        Dim E = LeerModelo(Modelo(" 1 0 0 0" & vbCrLf & " 2 3 0 0" & vbCrLf & " 3 6 0 0", " 1 1 2 1 0" & vbCrLf & " 2 2 3 1 0",
                                  " 1 1 1 1 1 0 0" & vbCrLf & " 3 0 1 1 0 0 0",
                                  ">CASE NAME TYPE" & vbCrLf & " 1 Uniforme _" & vbCrLf & ">CASE SPAN-LOAD MEMBER DIRECTION" & vbCrLf & " 1 -10 1 9" & vbCrLf & " 1 -10 2 9"))
        Assert.Empty(Calcular(E))
        E.ColBarras(1).Selected = True
        E.ColBarras(2).Selected = True
        E.HipotesisActualNumero = 1
        Dim f = AlAbrirse(Of MITEVEX.FUtilMensajes)(Sub(x) x.Close())
        Dim Archivo As String = Path.Combine(CarpetaTemporal(), "vigas.FLX")
        Assert.True(E.GrabarArchivoArmadoFlexion(Archivo))
        SinFallo(f)
        Dim Texto = File.ReadAllText(Archivo)
        Assert.Contains("> N_GROUPS = 1", Texto)
        Assert.Contains("> N_MEMBERS = 2", Texto)

        Dim Avisos As New List(Of String)
        Dim m = ResponderMensaje(DialogResult.OK, Avisos)
        Assert.False(E.GrabarArchivoArmadoFlexion(""))
        SinFallo(m)
        Assert.Contains("No se ha definido el nombre del archivo", Avisos)
    End Sub

#End Region

End Class
