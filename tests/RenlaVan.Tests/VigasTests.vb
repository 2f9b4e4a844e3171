Imports System.IO
Imports System.Reflection

''' <summary>
''' Vigas (FVigas) con un .FLX escrito a mano en el formato de ClEstructura.CrearArchivoArmadoFLX de
''' STR: una barra biapoyada de 5 m con carga de 40 kN/m (M 125 m·kN en el centro, Q ±100 kN), y
''' detrás las secciones como las graba JaldaFen.
''' </summary>
Public Class VigasTests
    Implements IDisposable

    Private ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "RenlaVanFlx" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        FijarCultura()
        ModFunciones.LeerConfiguracion()
        Directory.CreateDirectory(Carpeta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Carpeta, True)
    End Sub

    Private Function EscribirFlx() As String
        Dim Archivo = Path.Combine(Carpeta, "VIGA.FLX")
        Dim T As New Text.StringBuilder
        T.AppendLine("* STR-BENDING DESIGN FORCES")
        T.AppendLine("> N_POINTS = 5")
        T.AppendLine("> N_GROUPS = 0")
        T.AppendLine("> N_MEMBERS = 1")
        T.AppendLine(">       MEMBER               L           NODE1           NODE2         SECTION    NAME           P1             P2             P3             P4             V1             V2   ")
        T.AppendLine("             1            5.00               1               2               1    Viga_1         -              -              -              -              -              -          ")
        T.AppendLine("")
        T.AppendLine(">       MEMBER               X            MMAX            MMIN            QMAX            QMIN")
        For I = 0 To 4
            Dim X = I * 1.25
            T.AppendLine(String.Format(Globalization.CultureInfo.InvariantCulture, "{0,14} {1,15} {2,15} {3,15} {4,15} {5,15}", 1, X, 40 * X * (5 - X) / 2, 0, 40 * (2.5 - X), 40 * (2.5 - X)))
        Next
        T.AppendLine("")
        T.AppendLine(">        GROUP          MEMBER")
        File.WriteAllText(Archivo, T.ToString)
        Dim S As New JaldaFen.ColSecciones(False)
        S.NuevaSeccionRectangular(0.5, 0.3)
        S.GrabarSecciones(Archivo, True)
        Return Archivo
    End Function

    <Fact>
    Public Sub Viga_LeeElFlxYArmaElCentro()
        Dim Archivo = EscribirFlx()
        Using C As New CerradorDialogos, F As New FVigas With {.ArchivoArmado = Archivo}
            F.Show()
            Assert.True(C.Todo = "", C.Todo)
            Assert.Equal("1", F.LNBarras.Text)
            Assert.Equal(5, Num(F.P_L.Text), 2)
            F.OUds_0.Checked = True
            F.TSB_Calcular.PerformClick()
            Assert.True(C.Todo = "", C.Todo)

            Dim Barras = CType(GetType(FVigas).GetField("Barras", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F), Array)
            Dim B = Barras.GetValue(1)
            Dim AsInf = CType(B.GetType.GetField("AsInf").GetValue(B), Double())
            ' Centro (punto 3): M 125 m·kN en 0,30 × 0,50 con d entre 0,45 y 0,47 → As entre 7,75 y 8,15 cm²
            Assert.InRange(AsInf(3), 7.6, 8.3)
            Assert.True(AsInf(2) < AsInf(3) And AsInf(4) < AsInf(3))

            ' DXF del alzado y las leyes
            Dim Dxf = Path.Combine(Carpeta, "viga.dxf")
            Using Bmp As New Bitmap(400, 300), G = Graphics.FromImage(Bmp)
                GetType(FVigas).GetMethod("Crear_Dxf", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F, {G, Dxf})
            End Using
            Dim Texto = File.ReadAllText(Dxf)
            Assert.Contains("SECTION", Texto)
            Assert.Contains("EOF", Texto)
            Assert.Equal("MessageBoxForm: DXF Generado", C.Todo)
        End Using
    End Sub

    ''' <summary>
    ''' Menús de la ventana: Archivo > Leer archivo y Exportar DXF escriben el nombre en el diálogo de
    ''' archivos (con su filtro) y lo aceptan; la lista de secciones abre la de JaldaFen sin añadir una.
    ''' </summary>
    <Fact>
    Public Sub Viga_MenusLeerExportarDxfYSecciones()
        Dim Archivo = EscribirFlx(), Dxf = Path.Combine(Carpeta, "menu.dxf"), Nombre = Archivo
        Using C As New CerradorDialogos With {.Respuesta = DialogResult.Cancel}, F As New FVigas
            C.AlAbrir = Function(D)
                            Dim Hijos = D.Controls.Cast(Of Control)
                            Dim Boton = Hijos.OfType(Of Button).FirstOrDefault(Function(B) B.Text = "Open" Or B.Text = "Save")
                            If Boton Is Nothing Then Return False
                            Hijos.OfType(Of ComboBox).First(Function(Co) Co.GetType Is GetType(ComboBox) AndAlso Co.DropDownStyle = ComboBoxStyle.DropDown).Text = Nombre
                            Boton.PerformClick()
                            Return True
                        End Function
            F.Show()
            F.LeerArchivoToolStripMenuItem.PerformClick()
            Assert.Equal("1", F.LNBarras.Text)
            Nombre = Dxf
            F.ExportarDXFItem.PerformClick()
            Assert.Contains("ENTITIES", File.ReadAllText(Dxf))
            Assert.EndsWith("MessageBoxForm: DXF Generado", C.Todo)
            Assert.DoesNotContain("filter", C.Todo)

            C.Dialogos.Clear()
            F.ListaDeSeccionesToolStripMenuItem.PerformClick()
            Assert.StartsWith("FJaldaFen", C.Todo)
            Dim Secciones = CType(GetType(FVigas).GetField("Secciones", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F), JaldaFen.ColSecciones)
            Assert.Equal(1, Secciones.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Alzado impreso en la impresora PDF (título, cercos y barras en la misma página) y medición:
    ''' volumen y encofrado de 0,30 × 0,50 × 5 m, peso de los cercos y cuantía por m³.
    ''' </summary>
    <Fact>
    Public Sub Viga_ImpresionYMedicion()
        Dim Archivo = EscribirFlx()
        Dim Marca = "Viga" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Inicio = Now.AddSeconds(-1)
        Using C As New CerradorDialogos, F As New FVigas With {.ArchivoArmado = Archivo}
            F.Show()
            F.OUds_0.Checked = True
            F.TSB_Calcular.PerformClick()
            F.Text = Marca
            F.ImprimirMenuItem.PerformClick()
            Assert.True(C.Todo = "", C.Todo)
            Dim Paginas As Integer
            Dim Texto = TextoDelPdf(Marca, Inicio, Paginas)
            Assert.NotNull(Texto)
            Assert.Equal(1, Paginas)
            Assert.Contains("Barra1", Texto)
            Assert.Contains("c/", Texto)
            Assert.Contains("Ø16", Texto)

            F.TabC.SelectedTab = F.TabMedicion
            Assert.Equal(0.75, Num(F.p_peso_3.Text), 2)
            Assert.Equal((0.3 + 2 * 0.5) * 5, Num(F.p_peso_2.Text), 2)
            ' Cercos Ø8 cerrados por el perímetro (recubrimiento 3 cm y ganchos): un número entero de
            ' ellos, a no más de 30 cm (0,75·d) a lo largo de los 5 m
            Dim Cercos = Num(F.p_peso_4.Text) / ((2 * (0.24 + 0.44) + 0.2) * Math.PI * 0.04 ^ 2 * 78.7)
            Assert.Equal(Math.Round(Cercos), Cercos, 1)
            Assert.True(Cercos >= 5 / 0.3, Cercos.ToString)
            Assert.True(Num(F.p_peso_1.Text) > Num(F.p_peso_0.Text))
            Assert.Equal((Num(F.p_peso_0.Text) + Num(F.p_peso_1.Text) + Num(F.p_peso_4.Text)) / 0.75, Num(F.p_peso_5.Text), 1)
        End Using
    End Sub
End Class
