Imports System.Globalization
Imports System.Threading

' El usuario guarda y exporta sus secciones: exportación XML (lo que hace Archivo > Exportar XML tras elegir el archivo).
Public Class ArchivosTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    <Fact>
    Public Sub ExportarXML_EscribeLasSecciones()
        Dim Col As New ColSecciones(False)
        Dim S As ClSeccion = ELUTests.Rectangulo4Barras()
        S.Nombre = "R30x50"
        Col.Add(S)
        Dim ms As New IO.MemoryStream
        Dim xmlSerializer As New Xml.Serialization.XmlSerializer(GetType(ColSecciones))
        xmlSerializer.Serialize(ms, Col)
        Dim Txt As String = Text.Encoding.UTF8.GetString(ms.ToArray)
        Assert.Contains("R30x50", Txt)
    End Sub
End Class

Public Class ArchivoSecTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    ' El usuario graba y abre sus secciones: el texto .SEC grabado (secciones y materiales) se vuelve a leer con la misma geometría,
    ' también con finales de línea LF.
    <Fact>
    Public Sub ArchivoSEC_GrabarYLeer()
        Dim Col As New ColSecciones(False)
        Dim S As ClSeccion = ELUTests.Rectangulo4Barras()
        Col.Materiales.Add(S.Material)
        Col.Materiales.Add(S.ColContornos(2).Material)
        S.Nombre = "R30x50"
        Col.Add(S)
        Dim Texto As String = Col.GrabarSeccionesContenido()
        Dim TextoLF As String = Texto.Replace(vbCrLf, vbLf)
        Dim L As New ColSecciones(False)
        L.LeerContenido(Texto)
        Assert.Equal(1, L.Count)
        Assert.Equal(2, L.Materiales.Count)
        Assert.Equal("R30x50", L(1).Nombre)
        Assert.Equal(2, L(1).ColContornos.Count)
        Assert.Equal(ClContorno.TiposContorno.Rectangular, L(1).ColContornos(1).TipoContorno)
        Assert.Equal(0.5, L(1).ColContornos(1).D(1), 6)
        Assert.Equal(0.3, L(1).ColContornos(1).D(2), 6)
        Assert.Equal(ClContorno.TiposContorno.Redondos, L(1).ColContornos(2).TipoContorno)
        Assert.Equal(0.02, L(1).ColContornos(2).D(1), 6)
        Assert.Equal(500.0, L.Materiales(2).AceroPasivo.fyk_Nmm2, 6)
        ' El mismo texto con finales de línea LF
        Dim LF As New ColSecciones(False)
        LF.LeerContenido(TextoLF)
        Assert.Equal(1, LF.Count)
        Assert.Equal(2, LF.Materiales.Count)
        Assert.Equal(2, LF(1).ColContornos.Count)
    End Sub

    ' El usuario abre la ventana de secciones: la lista de secciones muestra nombre, área e inercias de cada sección.
    <Fact>
    Public Sub VentanaSecciones_ListaConPropiedades()
        Dim Col As New ColSecciones(False)
        Dim S As ClSeccion = Col.NuevaSeccionRectangular(0.5, 0.3)
        S.Nombre = "R30x50"
        S.CalcularPropiedades()
        Using LV As New Windows.Forms.ListView
            Col.EncabezamientosLV(LV)
            Assert.True(Col.LV_RellenaLista(LV))
            Assert.Equal(1, LV.Items.Count)
            Assert.Equal("R30x50", LV.Items(0).SubItems(1).Text)
            ' b·h y b·h³/12
            Assert.Equal(0.15, CDbl(LV.Items(0).SubItems(2).Text), 4)
            Assert.Equal(0.003125, CDbl(LV.Items(0).SubItems(3).Text), 6)
            ' Módulos resistentes b·h²/6 y h·b²/6
            Assert.Equal(0.0125, CDbl(LV.Items(0).SubItems(11).Text), 6)
            Assert.Equal(0.0075, CDbl(LV.Items(0).SubItems(12).Text), 6)
        End Using
    End Sub

    ' El usuario imprime el listado de las secciones elegidas (FJaldaFen, Imprimir listado): sale por StrPrint en el
    ' editor SelraTra.
    <Fact>
    Public Sub VentanaSecciones_ImprimirListado()
        Dim Col As New ColSecciones(False)
        Dim S As ClSeccion = Col.NuevaSeccionRectangular(0.5, 0.3)
        S.Nombre = "R30x50"
        S.CalcularPropiedades()
        Using F As New FJaldaFen With {.ColSecc = Col, .ShowInTaskbar = False}
            F.Show()
            DirectCast(F.Controls.Find("LVSecc", True)(0), Windows.Forms.ListView).Items(0).Selected = True
            Dim Texto As String = TextoDelEditor(AddressOf F.ImprimirListado)
            Assert.Contains("Nombre:    R30x50", Texto)
            Assert.Matches("A:\s+0,1500", Texto)
        End Using
    End Sub
End Class
