Imports System.IO
Imports BelreMex.EHE08

''' <summary>
''' Proyecto de zapatas (el que STR usa): dimensionar, tipos, armadura, planillas DXF desde una
''' plantilla hecha para la prueba, y el archivo .zap; y su ventana de lista con la de cada zapata.
''' </summary>
Public Class ZapatasTests
    Implements IDisposable

    Private ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "RenlaVanZap" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        FijarCultura()
        ModFunciones.LeerConfiguracion()
        Directory.CreateDirectory(Carpeta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Carpeta, True)
    End Sub

    ''' <summary>Una zapata cuadrada in situ con un pilar centrado de 0,40 × 0,40 y un axil.</summary>
    Private Shared Function NuevaZapata(Z As EHE08.Zapatas, Nombre As String, N_kN As Double) As EHE08.Zapata
        Dim Zap = Z.Zapatas.Add(Nombre)
        Zap.Cuadrada = True
        Zap.TipoConexion = EHE08.Zapata.TipoDeConexion.InSitu
        Zap.PilaresZapata.Add("P" & Nombre, 0, 0, 0.4, 0.4, 1)
        Dim H = Zap.Hipotesis.Add("H1", TiposSituacion.Persistente, 1)
        H.Pilar_N(1) = N_kN
        Return Zap
    End Function

    ''' <summary>Una zapata con dos pilares de 0,30 × 0,30 en U = ∓0,75, sin hipótesis.</summary>
    Private Shared Function ZapataDosPilares(Z As EHE08.Zapatas) As EHE08.Zapata
        Dim Zap = Z.Zapatas.Add("Z1")
        Zap.PilaresZapata.Add("P1", -0.75, 0, 0.3, 0.3, 1)
        Zap.PilaresZapata.Add("P2", 0.75, 0, 0.3, 0.3, 2)
        Return Zap
    End Function

    ''' <summary>
    ''' Con σadm 2 kg/cm² y N 800 kN la planta crece de 5 en 5 cm hasta que la tensión cabe; la
    ''' anterior no cabía. La tensión media es (N + peso propio + tierras)/A.
    ''' </summary>
    <Fact>
    Public Sub Dimensionar_PlantaPorPasosHastaLaTensionAdmisible()
        Using C As New CerradorDialogos
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            Dim Zap = NuevaZapata(Z, "Z1", 800)
            Assert.True(Z.Dimensionar_(True), C.Todo)
            Dim L = Zap.GeometriaPlanta.AnchoMax(), B = Zap.GeometriaPlanta.CantoMax()
            Assert.Equal(L, B, 6)
            Dim Pasos = (L - Z.LargoMin_m) / 0.05
            Assert.Equal(Math.Round(Pasos), Pasos, 6)
            Dim Sigma = Zap.Res_TensionMedia_kg_cm2(1)
            Assert.True(Sigma <= 2 AndAlso Zap.Res_TensionMax125_kg_cm2(1) <= 2, Sigma.ToString)
            ' El axil solo, repartido en la planta, queda por debajo de la tensión calculada
            Assert.True(Sigma > 800 / (L * B) / 98.0665)
            Assert.True(Zap.Res_Asinf_cm2(1) > 0, "armadura inferior")
            Assert.True(Zap.Res_CDS_Vuelco(1) >= 1)
        End Using
    End Sub

    ''' <summary>
    ''' Dos pilares de 0,30 en U = ∓0,75 con N 400 y 600: llega a 2,50 × 2,50 × 0,625 y termina.
    ''' σ = 160 + 150/2,604 = 217,6 kN/m²; en V el vuelo es 1,10, S1 = 1,145, Md inf = 1,5·217,6·1,145²/2
    ''' = 213,96 (en U los extremos dan 25,5 y la viga 39,4 bajo P2). Como viga, la reacción 240 + 69,12·x
    ''' kN/m contra 240 kN/m en P1 da −37,57 entre los pilares (cortante nulo en x = −0,025): Md sup.
    ''' </summary>
    <Fact>
    Public Sub Dimensionar_DosPilaresVuelosDesdeElExteriorYVigaEntreEllos()
        Using C As New CerradorDialogos
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            Dim Zap = ZapataDosPilares(Z)
            Dim H = Zap.Hipotesis.Add("H1", TiposSituacion.Persistente, 2)
            H.Pilar_N(1) = 400 : H.Pilar_N(2) = 600
            Assert.True(Z.Dimensionar_(True), C.Todo)
            Assert.Equal({2.5, 2.5, 0.625}, {Zap.GeometriaPlanta.AnchoMax(), Zap.GeometriaPlanta.CantoMax(), Zap.Canto}.Select(Function(X) Math.Round(X, 6)))
            Assert.Equal(213.96, Zap.Res_MdInf_mKNm(1), 2)
            Assert.Equal(37.57, Zap.Res_MdSup_mKNm(1), 1)
        End Using
    End Sub

    ''' <summary>
    ''' Los mismos pilares con N 200 y 200: la planta llega a sus caras exteriores, 2·(0,75 + 0,15) = 1,80
    ''' (cuadrada), y ahí cabe la tensión. σ = 400/1,80² = 123,46 kN/m²; en V el vuelo es 0,75, S1 = 0,795,
    ''' Md inf = 1,5·123,46·0,795²/2 = 58,52. Como viga, 185,19 kN/m contra 166,67 kN en cada pilar da en el
    ''' centro 185,19·0,9²/2 − 166,67·0,75 = −50,00: Md sup. Sin hipótesis también se dimensiona a 1,80.
    ''' </summary>
    <Fact>
    Public Sub Dimensionar_DosPilaresLaPlantaLosContiene()
        Using C As New CerradorDialogos
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            Dim Zap = ZapataDosPilares(Z)
            Assert.True(Z.Dimensionar_(True), C.Todo)
            Assert.Equal(1.8, Zap.GeometriaPlanta.AnchoMax(), 6)
            Dim H = Zap.Hipotesis.Add("H1", TiposSituacion.Persistente, 2)
            H.Pilar_N(1) = 200 : H.Pilar_N(2) = 200
            Assert.True(Z.Dimensionar_(True), C.Todo)
            Assert.Equal({1.8, 1.8, 0.5}, {Zap.GeometriaPlanta.AnchoMax(), Zap.GeometriaPlanta.CantoMax(), Zap.Canto}.Select(Function(X) Math.Round(X, 6)))
            Assert.Equal(58.52, Zap.Res_MdInf_mKNm(1), 2)
            Assert.Equal(50.0, Zap.Res_MdSup_mKNm(1), 2)
        End Using
    End Sub

    ''' <summary>
    ''' Una planta circular de 3,00 con el origen en U = 0,70 (de −0,80 a 2,20) y los pilares dentro, en
    ''' U = 0 y 1,40: se dimensiona y la planta queda como se dibujó (solo la rectangular se amplía);
    ''' abrir su ventana (que abre el editor de la forma) tampoco la mueve.
    ''' </summary>
    <Fact>
    Public Sub Dimensionar_PlantaCircularDescentradaQueContieneLosPilares()
        Using C As New CerradorDialogos
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            Dim Zap = Z.Zapatas.Add("Z1")
            Zap.PilaresZapata.Add("P1", 0, -0.5, 0.3, 0.3, 1)
            Zap.PilaresZapata.Add("P2", 1.4, -0.5, 0.3, 0.3, 2)
            With Zap.GeometriaPlanta.ColContornos(1)
                .TipoContorno = JaldaFen.ClContorno.TiposContorno.Circular
                .D(1) = 3
                .U_Origen = 0.7 : .V_Origen = 0
            End With
            Dim H = Zap.Hipotesis.Add("H1", TiposSituacion.Persistente, 2)
            H.Pilar_N(1) = 200 : H.Pilar_N(2) = 200
            Assert.True(Z.Dimensionar_(True), C.Todo)
            Dim UMax, UMin As Double
            Assert.Equal(3, Zap.GeometriaPlanta.AnchoMax(UMax, UMin), 6)
            Assert.Equal({2.2, -0.8}, {UMax, UMin}.Select(Function(X) Math.Round(X, 6)))
            Assert.True(Zap.Canto > 0)
            Dim VMax, VMin, VMax2, VMin2 As Double
            Zap.GeometriaPlanta.CantoMax(VMax, VMin)
            Using F As New FZapata With {.z_Zapatas = Z, .z_NumeroZapata = 1}
                F.Show()
                Assert.True(F.RaOtraForma.Checked)
                Zap.GeometriaPlanta.AnchoMax(UMax, UMin)
                Zap.GeometriaPlanta.CantoMax(VMax2, VMin2)
                Assert.Equal({2.2, -0.8, VMax, VMin}.Select(Function(X) Math.Round(X, 6)), {UMax, UMin, VMax2, VMin2}.Select(Function(X) Math.Round(X, 6)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Tipos_ZapatasDelMismoTipoSeAgrupan()
        Using C As New CerradorDialogos
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            NuevaZapata(Z, "Z1", 800).TipoZapata = "A"
            NuevaZapata(Z, "Z2", 600).TipoZapata = "a"
            NuevaZapata(Z, "Z3", 300).TipoZapata = "B"
            Assert.Equal({Nothing, "A", "B"}, Z.DimeTiposZapatas())
            Z.CalcularTipos()
            Assert.Equal(2, Z.TiposZapatas.Count)
            ' El tipo A lleva las hipótesis de Z1 y Z2, y se dimensiona para la mayor
            Dim A = Z.TiposZapatas(1)
            Assert.Equal("A", A.Nombre)
            Assert.Equal(2, A.Hipotesis.Count)
            Assert.Equal(600, A.Hipotesis(2).Pilar_N(1))
            Assert.True(A.GeometriaPlanta.AnchoMax() >= Z.TiposZapatas(2).GeometriaPlanta.AnchoMax())
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub

    ''' <summary>Planilla: los $$campos$ y las expresiones @@Opera/@@Calcula de una plantilla hecha a propósito.</summary>
    <Fact>
    Public Sub Planilla_DesdePlantillaDXF()
        Dim Plantillas = Path.Combine(Carpeta, "plantillas"), Planillas = Path.Combine(Carpeta, "planillas")
        Directory.CreateDirectory(Plantillas) : Directory.CreateDirectory(Planillas)
        File.WriteAllText(Path.Combine(Plantillas, "CuadradaCentradaInSitu.dxf"),
                          "0" & vbCrLf & "TEXT" & vbCrLf & "$$Nombre$ L=$$Largo$ B=$$Ancho$ H=$$Canto$" & vbCrLf &
                          "@@Opera:$$Largo$*2@" & vbCrLf & "@@Calcula:2:$$Largo_m$/4@" & vbCrLf & "$$TAdm_kgcm2$" & vbCrLf)
        Dim Ajustes = Global.RenlaVan.My.MySettings.Default
        Dim Antes = {Ajustes.ZapatasRutaPlantillas, Ajustes.ZapatasRutaPlanillas}
        Ajustes.ZapatasRutaPlantillas = Plantillas : Ajustes.ZapatasRutaPlanillas = Planillas
        Try
            Using C As New CerradorDialogos
                Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
                Dim Zap = NuevaZapata(Z, "Z7", 800)
                Zap.AsignarDimensionMinima(2, 2, 0.6, 0)
                Assert.True(Zap.Calcular(Z), C.Todo)
                Dim Log As New MITEVEX.FListaMensajes
                Assert.True(Zap.GeneraPlanilla(Z, Log), C.Todo)
                Dim Salida = Path.Combine(Planillas, Format(Now, "yyyyMMdd") & "-Z7.dxf")
                Dim Lineas = File.ReadAllLines(Salida)
                Assert.Equal("Z7 L=200 B=200 H=60", Lineas(2))
                Assert.Equal("400", Lineas(3))
                Assert.Equal("0.50", Lineas(4))
                Assert.Equal("2", Lineas(5))
            End Using
        Finally
            Ajustes.ZapatasRutaPlantillas = Antes(0) : Ajustes.ZapatasRutaPlanillas = Antes(1)
        End Try
    End Sub

    ''' <summary>El .zap guarda los parámetros generales y el material con "." decimal, y se vuelve a leer igual.</summary>
    <Fact>
    Public Sub ArchivoZap_GrabarYLeer()
        Using C As New CerradorDialogos
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2.5, .ProyectoNombre = "Nave 3", .LargoMin_m = 1.2, .CoefRozamiento = 0.55, .ArmadoPasos = "10;20"}
            Z.EHE_Mat.Hormigon.fck_Nmm2 = 30
            Dim Archivo = Path.Combine(Carpeta, "p.zap")
            Assert.True(Z.ArchivoGrabar(Archivo))
            Assert.Contains("- TensionAdm(kg/cm2)=2.5", File.ReadAllText(Archivo))
            Dim L As New EHE08.Zapatas
            Assert.True(L.ArchivoLeer(Archivo), C.Todo)
            Assert.Equal("Nave 3", L.ProyectoNombre)
            Assert.Equal(2.5, L.TensionAdm_kg_cm2)
            Assert.Equal(1.2, L.LargoMin_m)
            Assert.Equal(0.55, L.CoefRozamiento)
            Assert.Equal("10;20", L.ArmadoPasos)
            Assert.Equal(30, L.EHE_Mat.Hormigon.fck_Nmm2)
        End Using
    End Sub

    ''' <summary>
    ''' Con la coma decimal (es-ES) los datos de texto del proyecto vuelven del .zap como se
    ''' escribieron, con sus puntos y sus comas; los números siguen yendo con "." al archivo.
    ''' </summary>
    <Fact>
    Public Sub ArchivoZap_TextosDelProyectoConComaDecimal()
        Dim Antes = ModGlobal.gl_SepDec
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.GetCultureInfo("es-ES")
        ModGlobal.gl_SepDec = ","
        Try
            Using C As New CerradorDialogos
                Dim Z As New EHE08.Zapatas With {.ProyectoNombre = "Nave 1.2", .ProyectoSituacion = "Calle Mayor, 5", .ProyectoFecha = "01.02.2024", .TensionAdm_kg_cm2 = 2.5}
                Dim Archivo = Path.Combine(Carpeta, "coma.zap")
                Assert.True(Z.ArchivoGrabar(Archivo))
                Assert.Contains("- TensionAdm(kg/cm2)=2.5", File.ReadAllText(Archivo))
                Dim L As New EHE08.Zapatas
                Assert.True(L.ArchivoLeer(Archivo), C.Todo)
                Assert.Equal("Nave 1.2", L.ProyectoNombre)
                Assert.Equal("Calle Mayor, 5", L.ProyectoSituacion)
                Assert.Equal("01.02.2024", L.ProyectoFecha)
                Assert.Equal(2.5, L.TensionAdm_kg_cm2)
            End Using
        Finally
            ModGlobal.gl_SepDec = Antes
            FijarCultura()
        End Try
    End Sub

    ''' <summary>
    ''' Zapata con cáliz calculada con un momento grande y después con uno pequeño: la armadura
    ''' vertical del cáliz es la de una zapata igual calculada solo con el pequeño.
    ''' </summary>
    <Fact>
    Public Sub Caliz_ArmaduraVerticalDelUltimoCalculo()
        Using C As New CerradorDialogos
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            Dim Calcula = Function(Zap As EHE08.Zapata, MV As Double)
                              Zap.TipoConexion = EHE08.Zapata.TipoDeConexion.CalizInterior
                              Zap.AsignarDimensionMinima(2.5, 2.5, 0.8, 0)
                              Zap.Hipotesis(1).Pilar_MV(1) = MV
                              Assert.True(Zap.Calcular(Z), C.Todo)
                              Return Zap.Res_Caliz_ArmVertical_N & "Ø" & Zap.Res_Caliz_ArmVertical_D
                          End Function
            Dim Antes = NuevaZapata(Z, "Z1", 800)
            Dim Grande = Calcula(Antes, 600)
            Dim Pequena = Calcula(NuevaZapata(Z, "Z2", 800), 20)
            Assert.NotEqual(Grande, Pequena)
            Assert.Equal(Pequena, Calcula(Antes, 20))
        End Using
    End Sub

    ''' <summary>
    ''' Ventana del proyecto: zapata nueva (se abre su FZapata), parámetros generales, tabla,
    ''' dimensionar con tipos y borrar.
    ''' </summary>
    <Fact>
    Public Sub Lista_NuevaDimensionarTablaYBorrar()
        Using C As New CerradorDialogos With {.Respuesta = DialogResult.Yes}
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            NuevaZapata(Z, "Z1", 800).TipoZapata = "A"
            Using F As New FZapatasLista With {.z_Zap = Z}
                F.Show()
                Assert.Equal(1, F.ListaZapatas.Items.Count)

                F.TSB_NuevaZapata.PerformClick()
                Assert.Equal(2, Z.Zapatas.Count)
                Assert.Equal(Z.LargoMin_m, Z.Zapatas(2).GeometriaPlanta.ColContornos(1).D(1))
                Assert.Contains(F.MdiChildren, Function(V) TypeOf V Is FZapata AndAlso CStr(V.Tag) = "Z2")

                F.ParametrosGeneralesMenuItem.PerformClick()
                Assert.Contains(F.MdiChildren, Function(V) TypeOf V Is FZapatasParametros)
                F.TSBLista.PerformClick()
                Assert.Contains(F.MdiChildren, Function(V) TypeOf V Is FZapatasTabla)

                F.TSB_Calcular.PerformClick()
                Assert.Empty(F.MdiChildren)
                Assert.True(C.Todo.StartsWith("FListaMensajes"), C.Todo)
                Assert.Equal(1, F.ListaTipos.Items.Count)
                Assert.True(Z.Zapatas(1).Res_TensionMedia_kg_cm2(1) <= 2)

                F.ListaZapatas.SelectedIndex = 1
                F.TSB_BorrarZapata.PerformClick()
                Assert.Equal(1, Z.Zapatas.Count)
                Assert.Equal(1, F.ListaZapatas.Items.Count)
                Assert.DoesNotContain("Exception", C.Todo)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Borrar la zapata A con la ventana de B, que la sigue, abierta: editar después la segunda (C)
    ''' abre la ventana de C, no la de B con su número anterior.
    ''' </summary>
    <Fact>
    Public Sub Lista_BorrarConVentanasAbiertasEditaLaZapataQueQueda()
        Using C As New CerradorDialogos With {.Respuesta = DialogResult.Yes}
            Dim Z As New EHE08.Zapatas
            NuevaZapata(Z, "A", 800) : NuevaZapata(Z, "B", 800) : NuevaZapata(Z, "C", 800)
            Using F As New FZapatasLista With {.z_Zap = Z}
                F.Show()
                F.ListaZapatas.SelectedIndex = 1
                F.TSB_EditarZapata.PerformClick()
                F.ListaZapatas.SelectedIndex = 0
                F.TSB_BorrarZapata.PerformClick()
                Assert.Equal(2, Z.Zapatas.Count)
                F.ListaZapatas.SelectedIndex = 1
                F.TSB_EditarZapata.PerformClick()
                Assert.Equal("C", F.MdiChildren.Single(Function(V) CStr(V.Tag) = "Z2").Text)
                Assert.DoesNotContain("Exception", C.Todo)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Abrir un .zap (Archivo > Abrir) con la zapata y los parámetros generales abiertos: sus
    ''' ventanas se cierran, y los parámetros que se vuelven a pedir muestran lo leído.
    ''' </summary>
    <Fact>
    Public Sub Lista_AbrirArchivoCierraLasVentanasDeAntes()
        Dim Archivo = Path.Combine(Carpeta, "abrir.zap")
        Using C As New CerradorDialogos
            Assert.True(New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 3.5}.ArchivoGrabar(Archivo))
            ' El diálogo de abrir: el nombre va en su caja editable y se acepta
            C.AlAbrir = Function(D)
                            Dim Nombre = D.Controls.OfType(Of ComboBox).FirstOrDefault(Function(Co) Co.DropDownStyle = ComboBoxStyle.DropDown)
                            If Nombre Is Nothing OrElse D.AcceptButton Is Nothing Then Return False
                            Nombre.Text = Archivo
                            D.AcceptButton.PerformClick()
                            Return True
                        End Function
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            NuevaZapata(Z, "A", 800)
            Using F As New FZapatasLista With {.z_Zap = Z}
                F.Show()
                F.ListaZapatas.SelectedIndex = 0
                F.TSB_EditarZapata.PerformClick()
                F.ParametrosGeneralesMenuItem.PerformClick()
                Assert.Equal(2, F.MdiChildren.Length)
                F.ArchivoAbrirMenuItem.PerformClick()
                Assert.Equal(3.5, Z.TensionAdm_kg_cm2)
                Assert.Empty(F.MdiChildren)
                Assert.Equal(1, F.ListaZapatas.Items.Count)
                F.ParametrosGeneralesMenuItem.PerformClick()
                Assert.Equal(3.5, Num(F.MdiChildren.OfType(Of FZapatasParametros).Single.TTensionAdmisible.Text))
                Assert.DoesNotContain("Exception", C.Todo)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Listado de zapatas y de tipos (al editor de textos) tras dimensionar desde el mínimo: cada
    ''' zapata sale con su planta dimensionada y el tipo con las hipótesis de las dos.
    ''' </summary>
    <Fact>
    Public Sub Lista_ImprimirZapatasYTipos()
        Using C As New CerradorDialogos With {.Respuesta = DialogResult.No}
            Dim Z As New EHE08.Zapatas With {.TensionAdm_kg_cm2 = 2}
            NuevaZapata(Z, "Z1", 800).TipoZapata = "A"
            NuevaZapata(Z, "Z2", 600).TipoZapata = "A"
            Using F As New FZapatasLista With {.z_Zap = Z}
                F.Show()
                F.ChReducirLasZapatasAntesDeDimensionar.Checked = True
                F.TSB_Calcular.PerformClick()
                Dim Planta = Function(Zap As EHE08.Zapata) Zap.GeometriaPlanta.AnchoMax() & " x " & Zap.GeometriaPlanta.CantoMax()
                Assert.True(Z.Zapatas(1).GeometriaPlanta.AnchoMax() > Z.Zapatas(2).GeometriaPlanta.AnchoMax())

                C.Dialogos.Clear()
                F.CoResultados.SelectedIndex = 0
                F.ImprimirMenuItem.PerformClick()
                Dim Lista = C.Todo
                Assert.StartsWith("FSelraTra", Lista)
                Assert.Contains("ZAPATA:         Z1  -  Tipo: A", Lista)
                Assert.Contains("Largo x Ancho x Canto = " & Planta(Z.Zapatas(1)), Lista)
                Assert.Contains("Largo x Ancho x Canto = " & Planta(Z.Zapatas(2)), Lista)
                ' El cálculo que se imprime es el de la planta que queda
                Dim Z1 = Z.Zapatas(1)
                Assert.Equal(Z1.GeometriaPlanta.AnchoMax() * Z1.GeometriaPlanta.CantoMax(), Z1.Res_AreaPlanta_m2, 6)
                Assert.Contains("Area zapata = " & Z1.Res_AreaPlanta_m2 & " m²", Lista)

                C.Dialogos.Clear()
                F.CoResultados.SelectedIndex = 1
                F.ImprimirMenuItem.PerformClick()
                Assert.Contains("ZAPATA:         A  -  Tipo: A", C.Todo)
                Assert.Contains("Hipótesis 2 = H1", C.Todo)
                Assert.DoesNotContain("Z2", C.Todo)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Zapata nueva: pilar P1 escrito en la tabla y la celda en la fila nueva; hipótesis nueva y
    ''' elegida: las acciones son las del único pilar, sin error.
    ''' </summary>
    <Fact>
    Public Sub Ventana_HipotesisNuevaConLosPilaresEscritos()
        Using C As New CerradorDialogos
            Dim Z As New EHE08.Zapatas
            Z.Zapatas.Add("Z1")
            Using F As New FZapata With {.z_Zapatas = Z, .z_NumeroZapata = 1}
                F.Show()
                Dim G = F.StrGrPilares.StrGr
                G.CurrentCell = G(0, 0)
                G.BeginEdit(True)
                G.EditingControl.Text = "P1"
                G.NotifyCurrentCellDirty(True)
                G.CurrentCell = G(1, 0)
                G.CurrentCell = G(0, 1)
                F.TabC.SelectedIndex = 1
                F.TSB_HipotesisNueva.PerformClick()
                F.LVHipotesis.Items(0).Selected = True
                Application.DoEvents()
                Assert.True(C.Todo.StartsWith("FZapataHipotesis") AndAlso Not C.Todo.Contains("Error"), C.Todo)
                Assert.Equal(1, Z.Zapatas(1).PilaresZapata.Count)
                Assert.Equal(1, F.StrGrAccionesPilares.StrGr.RowCount)
                Assert.Equal("P1", F.StrGrAccionesPilares.StrGr(0, 0).Value)
            End Using
        End Using
    End Sub
End Class
