Imports System.Globalization
Imports System.Threading

' El usuario trabaja con el programa de materiales: la lista (alta, baja y renumeración), el archivo
' .material exportado y vuelto a leer, la conversión de un valor entre unidades (FPreguntarValor), la
' pantalla de fluencia y retracción y la impresión de un material en el editor SelraTra.
Public Class ProgramaTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    Private Shared Function Lista() As ColMateriales
        Dim Col As New ColMateriales
        For Each Tipo In {CMaterial.TipoMaterial.HormigonArmado, CMaterial.TipoMaterial.ArmaduraPasiva, CMaterial.TipoMaterial.Acero}
            Dim M As New CMaterial(Tipo, "kN", "m", CMaterial.Normativas.Ehe08)
            M.Nombre = Tipo.ToString
            Col.Add(M)
        Next
        Return Col
    End Function

    <Fact>
    Public Sub ListaDeMateriales_BorrarYRenumerar()
        Dim Col As ColMateriales = Lista()
        Assert.True(Col.Remove(2))
        Col.ReasignarOrden()
        Assert.Equal(2, Col.Count)
        Assert.Equal("Acero", Col.Item(2).Nombre)
        Assert.Equal(2, Col.Item(2).Orden)
    End Sub

    <Fact>
    Public Sub ArchivoMaterial_ExportarEImportar()
        Dim Archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".material")
        Try
            IO.File.WriteAllText(Archivo, Lista().TextoGrabarMateriales(22, False))
            Dim L As New ColMateriales
            Dim RespError As String = ""
            Assert.True(L.LeerArchivo(Archivo, RespError), RespError)
            Assert.Equal(3, L.Count)
            Assert.Equal(CMaterial.TipoMaterial.Acero, L.Item(3).Tipo)
            Assert.Equal("kN", L.UdFuerza)
            ' Un archivo que no existe se informa en RespError
            Assert.False(L.LeerArchivo(Archivo & ".no", RespError))
            Assert.NotEqual("", RespError)
        Finally
            IO.File.Delete(Archivo)
        End Try
    End Sub

    ' El usuario da un material genérico en las unidades de la biblioteca (kN, m), guardado en N/mm² y kg/m³,
    ' con su resistencia de cálculo fc/γ.
    <Fact>
    Public Sub MaterialGenerico_EnUnidadesDeLaBiblioteca()
        Dim Col As New ColMateriales
        Dim M As CMaterial = Col.Add(CMaterial.TipoMaterial.Otro, "kN", "m", "Madera", CMaterial.Normativas.SinDefinir, False,
                                     11000000.0, 5, 0.3, 0.000005, 0, Drawing.Color.Brown, True, True, True, 20000, 18000, 1.3, 1)
        Assert.Equal(11000.0, M.E_Nmm2, 6)
        Assert.Equal(5 / 9.80665 * 1000, M.Ro_kgm3, 3)
        Assert.Equal(20.0, M.FC_Nmm2, 6)
        Assert.Equal(20 / 1.3, M.FC_Min_Nmm2, 6)
        Assert.Equal(1, Col.Count)
    End Sub

    <Fact>
    Public Sub PreguntarValor_ConvierteDeKgcm2ANmm2()
        Using F As New FPreguntarValor With {.z_ValorInicial = 25, .z_UdFinal = "N/mm²", .z_UdInicial = "kg/cm²", .ShowInTaskbar = False}
            F.Show()
            Dim TValor As Control = F.Controls.Find("TValor", True)(0)
            ' 25 N/mm² se muestran en kg/cm²
            Assert.Equal(254.9, CDbl(TValor.Text), 1)
            TValor.Text = "300"
            Assert.Equal(29.42, CDbl(F.Controls.Find("LValor", True)(0).Text), 2)
        End Using
    End Sub

    ' El usuario abre FFluencia (la abre EHE08.Fluencia.MostrarPantalla) enseña los datos del objeto que recibe
    ' y sus resultados, lo que se escribe pasa al objeto y se imprime.
    <Fact>
    Public Sub Fluencia_PantallaConLosDatosDelObjeto()
        Dim C As New EHE08.Fluencia With {.TCalculo = 365, .Humedad = 50}
        Using F As New FFluencia With {.CFluencia = C, .ShowInTaskbar = False}
            F.Show()
            Assert.Equal("365", F.Controls.Find("TCalculo", True)(0).Text)
            Assert.Equal("50", F.Controls.Find("t_h", True)(0).Text)
            Assert.Equal(C.CalcularFluencia(0, 0, 0, 0), CDbl(F.Controls.Find("p_fi", True)(0).Text), 4)
            F.Controls.Find("TIniFluencia", True)(0).Text = "7"
            Assert.Equal(7.0, C.TIniFluencia)
            ' Imprimir lleva los datos y los resultados al editor SelraTra
            Dim Texto As String = TextoDelEditor(Sub() F.Controls.OfType(Of ToolStrip).First.Items("TSB_Imprimir").PerformClick())
            Assert.Contains("Edad de puesta en carga t0    = 7 días", Texto)
        End Using
    End Sub

    ' El usuario imprime un hormigón armado en el editor SelraTra, como lo imprimen RenlaVan y STR.
    <Fact>
    Public Sub ImprimirMaterial_EnElEditorSelraTra()
        Dim HA As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08)
        HA.Hormigon.fck_Nmm2 = 30
        Dim Ed As New SelraTra.ClassSelraTra
        Ed.IniciarEditor()
        Assert.True(HA.Imprimir(Ed, EHE08.TiposSituacion.Persistente))
        Dim Texto As String = TextoDelEditor(Sub() Ed.MostrarEditor())
        Assert.Contains("fcd =   20,00 N/mm²", Texto)
        Assert.Contains("Acero pasivo", Texto)
    End Sub
End Class
