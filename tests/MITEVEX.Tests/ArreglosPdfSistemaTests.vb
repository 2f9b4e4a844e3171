Imports System.IO
Imports System.Reflection

' Pruebas de los arreglos de MITEVEX: separar páginas de un PDF y sus plantillas, el calendario, y las ayudas de
' formulario que crean controles y asignan fuentes
<Collection("PDF")>
Public Class ArreglosPdfSistemaTests
    Implements IDisposable

    Private ReadOnly _carpeta As String

    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
        Directory.CreateDirectory(__Imagenes.__CarpetaSvgPorDefecto())
        _carpeta = Path.Combine(Path.GetTempPath(), "mitevex_arreglos_" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(_carpeta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialogos.Limpiar()
        Try
            Directory.Delete(_carpeta, True)
        Catch ex As Exception
        End Try
    End Sub

    ' PDF de n páginas A4 con "Pagina <n>" en cada una
    Private Function CrearPdf(nombre As String, paginas As Integer) As String
        Dim ruta = Path.Combine(_carpeta, nombre)
        Dim b As New UglyToad.PdfPig.Writer.PdfDocumentBuilder()
        Dim letra = b.AddStandard14Font(UglyToad.PdfPig.Fonts.Standard14Fonts.Standard14Font.Helvetica)
        For n = 1 To paginas
            b.AddPage(595, 842).AddText("Pagina " & n, 12, New UglyToad.PdfPig.Core.PdfPoint(57, 765), letra)
        Next
        File.WriteAllBytes(ruta, b.Build())
        Return ruta
    End Function

    Private Shared Sub PulsarBarra(f As Object, nombre As String)
        CType(f.GetType.GetProperty(nombre, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(f), DevExpress.XtraBars.BarItem).PerformClick()
    End Sub

#Region "Separar páginas"
    ' Un rango que pasa del final del documento separa hasta su última página; uno que empieza después no separa
    ' nada, avisa y deja la ventana abierta
    <Fact>
    Public Sub Separar_RangoFueraDelDocumento()
        Dim a = CrearPdf("corto.pdf", 2)
        Dim destino = Path.Combine(_carpeta, "salida")
        Directory.CreateDirectory(destino)
        Dim n As Integer
        Dialogos.AlAbrir(Of FrmPdfExtraerPaginas)(Sub(f)
                                                      Dialogos.Poner(f, "THasta", "5")
                                                      Dialogos.Poner(f, "TCarpeta", destino)
                                                      Dialogos.Poner(f, "TNombre", "{{Pagina}}.pdf")
                                                      PulsarBarra(f, "BBI_Extraer")
                                                  End Sub)
        Assert.True(__PdfProcessor.__WinPantallaExtraerPaginas(a, "", n))
        Assert.Equal(2, n)
        Assert.Equal({"1.pdf", "2.pdf"}, Directory.GetFiles(destino).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray)
        Dim resultado As DialogResult
        Dialogos.AlAbrir(Of FrmPdfExtraerPaginas)(Sub(f) f.BeginInvoke(New MethodInvoker(
                                                      Sub()
                                                          Dialogos.Poner(f, "TDesde", "3")
                                                          Dialogos.Poner(f, "TCarpeta", destino)
                                                          Dialogos.AlAbrir(Of FUtilMensajes)(Sub(m) m.Close())
                                                          PulsarBarra(f, "BBI_Extraer")
                                                          resultado = f.DialogResult
                                                          PulsarBarra(f, "BBI_Cancelar")
                                                      End Sub)))
        Assert.False(__PdfProcessor.__WinPantallaExtraerPaginas(a, "", n))
        Assert.Equal(DialogResult.None, resultado)
        Assert.Contains(Dialogos.Vistos, Function(v) v.Contains("Indique los números de páginas"))
        Assert.Equal(2, Directory.GetFiles(destino).Length)
    End Sub

    ' Una plantilla guardada sin nombre (se canceló la pregunta) se vuelve a leer sin preguntar por él
    <Fact>
    Public Sub Plantillas_LaQueNoTieneNombreSeLeeSinPreguntar()
        Dim archivo = __ColPlantillaExtraerPaginas.__ArchivoConfiguracion
        Dim copia As Byte() = If(File.Exists(archivo), File.ReadAllBytes(archivo), Nothing)
        Try
            Dim col As New __ColPlantillaExtraerPaginas
            Dim p As New __PlantillaExtraerPaginas With {.Plantilla = "Facturas"}
            col.Add(p)
            p.Plantilla = ""
            col.GuardarConfiguracion()
            Assert.Equal(1, __ColPlantillaExtraerPaginas.__LeerConfiguracion().Count)
            Assert.Empty(Dialogos.Vistos)
        Finally
            If copia Is Nothing Then File.Delete(archivo) Else File.WriteAllBytes(archivo, copia)
        End Try
    End Sub
#End Region

#Region "Calendario y formularios"
    ' "null" escrito a mano vale como fecha borrada, igual que "NULL": se acepta y vacía el campo
    <Fact>
    Public Sub Calendario_NullEnMinusculasBorraLaFecha()
        Dim campo As New TextBox With {.Text = "01/03/2026"}
        Dialogos.AlAbrir(Of FrmPreguntarFecha)(Sub(f)
                                                   Dialogos.Poner(f, "LFecha", "null")
                                                   Dialogos.Pulsar(f, "BAceptar")
                                               End Sub)
        Dim fecha = campo.Text
        Assert.True(Util.MostrarCalendario(campo, fecha))
        Assert.Equal("", campo.Text)
    End Sub

    ' MostrarControl crea el control que falta aunque su tipo sea de Windows Forms; una fuente guardada con
    ' tamaño decimal (8,25 puntos) conserva ese tamaño
    <Fact>
    Public Sub Formulario_CreaElControlQueFaltaYFuenteConTamanoDecimal()
        Dim panel As New Panel
        Dim boton = Form.Control.MostrarControl(panel, GetType(Button), True)
        Assert.IsType(Of Button)(boton)
        Assert.Same(panel, boton.Parent)
        Dim etiqueta As New Label
        Assert.True(Form.Control.PropiedadAsignar(etiqueta, "Font", "Tahoma;8,25;B"))
        Assert.Equal(8.25F, etiqueta.Font.Size)
        Assert.True(etiqueta.Font.Bold)
    End Sub
#End Region

End Class
