Imports System.IO
Imports System.Threading

''' <summary>
''' Resultados fuera de la pantalla: listado de datos y resultados (FImprimir) a la impresora
''' cups-pdf, dibujo a DXF (FImprimirGraficos), reacciones a .txt (FExportarResultados) y esfuerzos
''' de un estado a .res, que otro estado enlaza y lee al calcular.
''' </summary>
Public Class ResultadosTests

    Private Shared Function VigaCalculada() As ClEstructura
        Dim E = LeerModelo(CalculoTests.VigaBiapoyada())
        Assert.Empty(Calcular(E))
        Return E
    End Function

    <Fact>
    Public Sub DiagramaDeMomentos_EnPantalla()
        Dim E = VigaCalculada()
        ' Lo que deja FDiagrama al elegir My (MostrarPantallaSeleccionDiagrama): ley 5, fase 305
        E.LeyActual = 5
        ModGlobal.Fase = 305
        Assert.True(E.CalcularDiagrama(0, 1, 0, 0))
        ' NPI = 10 puntos: el 5 es el centro de la viga, con qL²/8
        Assert.Equal(45, Math.Abs(E.VECT_ZMAX(1, 5)), 6)
        Assert.Equal(0, E.VECT_ZMAX(1, 0), 6)
        ' Y se dibuja sobre la estructura: la imagen con el diagrama tiene más trazo que sin él
        E.HipotesisActualTipo = 0
        E.HipotesisActualNumero = 1
        Using P As New PictureBox With {.Width = 800, .Height = 600}
            E.ZoomTodo(P.Width, P.Height)
            E.DibujarTodo(P, False, Nothing)
            Dim Sin = Trazo(E.Imagen)
            E.DibujarTodo(P, True, Nothing)
            Assert.True(Trazo(E.Imagen) > Sin, "Sin diagrama " & Sin & ", con diagrama " & Trazo(E.Imagen))
        End Using
        ' Valores en un punto (FDiag, clic derecho sobre la barra): qL²/8 en x = 3 y 0 en el apoyo
        Using F As New FDiag With {.Barra = 1, .Estr = E}
            F.Show()
            F.t_x.Text = "3"
            Assert.Equal(45, Math.Abs(Double.Parse(F._l_d_0.Text)), 1)
            F.t_x.Text = "0"
            Assert.Equal(0, Double.Parse(F._l_d_0.Text), 1)
        End Using
        ModGlobal.Fase = 0
    End Sub

    Private Shared Function Trazo(Imagen As Bitmap) As Integer
        Dim Fondo = Imagen.GetPixel(0, 0).ToArgb
        For x As Integer = 0 To Imagen.Width - 1 Step 2
            For y As Integer = 0 To Imagen.Height - 1 Step 2
                If Imagen.GetPixel(x, y).ToArgb <> Fondo Then Trazo += 1
            Next
        Next
    End Function

    <Fact>
    Public Sub ImprimirDatosYResultados_ElPdfTieneLasTablas()
        Dim E = VigaCalculada()
        Dim Inicio As Date = Now.AddSeconds(-1)
        Dim Resultados As Boolean
        Dim v = AlAbrirse(Of FImprimir)(Sub(f)
                                           For Each c As CheckBox In {f.ChTiposEstados, f.ChNudosAgrupados, f.ChSecciones, f.ChEstados, f.ChMateriales,
                                                                      f.ChCombinaciones, f.ChLAV, f.ChEnvolventes, f.ChEnvolCombinaciones, f.ChApoyos,
                                                                      f._chequeo_4, f._chequeo_5, f._chequeo_10, f._chequeo_14, f._chequeo_15,
                                                                      f._chequeo_16, f._chequeo_17, f._chequeo_18, f.ChEncabezamiento}
                                               c.Checked = False
                                           Next
                                           f.TabControl1.SelectedTab = f.TabResultados
                                           Resultados = f.p_cargas.Visible
                                           f.ChCoordenadasNudos.Checked = True
                                           f.ChPropiedadesBarras.Checked = True
                                           ' Reacciones de todos los estados
                                           f._chequeo_16.Checked = True
                                           f._ChHipo_0.Checked = True
                                           f._ChTodos_0.Checked = True
                                           f.TSB_Imprimir.PerformClick()
                                       End Sub)
        E.MostrarPantallaImprimirDatos()
        SinFallo(v)
        ' Con la estructura calculada los resultados se pueden elegir
        Assert.True(Resultados)
        ' Se busca el PDF que lleva las tablas (la impresora puede estar escribiendo otros a la vez)
        Dim Texto As String = TextoDelPdf("COORDENADASDELOSNUDOS", Inicio)
        Assert.NotNull(Texto)
        Assert.Contains("TABLADECONEXIONDELASBARRAS", Texto)
        Assert.Contains("REACCIONES", Texto)
        ' Reacción vertical de 30 kN en cada apoyo
        Assert.Contains("30,00", Texto)
    End Sub

    <Fact>
    Public Sub ExportarDxf_LasBarrasSonLineasDelDibujo()
        Dim E = VigaCalculada()
        Dim Archivo As String = Path.Combine(CarpetaTemporal(), "viga.dxf")
        Dim Mensajes As New List(Of String)
        Dim v = AlAbrirse(Of FImprimirGraficos)(Sub(f)
                                                   ' Lo que sigue al diálogo de guardar de TSB_Dxf
                                                   Dim m = ResponderMensaje(DialogResult.OK, Mensajes)
                                                   Llamar(f, "Crear_Dxf", Archivo)
                                                   f.Close()
                                               End Sub)
        E.MostrarImpresionGraficos()
        SinFallo(v)
        Assert.Equal({"DXF Generado"}, Mensajes)
        ' Pares código / valor; una entidad LINE por barra, en la capa Estructura
        Dim L = File.ReadAllLines(Archivo).Select(Function(a) a.Trim).ToArray
        Dim Lineas As New List(Of Double())
        For i As Integer = 0 To L.Length - 2 Step 2
            If L(i) = "0" AndAlso L(i + 1) = "LINE" Then
                Dim d As New Dictionary(Of String, String)
                Dim j As Integer = i + 2
                Do While j < L.Length - 1 AndAlso L(j) <> "0"
                    d(L(j)) = L(j + 1)
                    j += 2
                Loop
                Assert.Equal("Estructura", d("8"))
                Lineas.Add({"10", "20", "30", "11", "21", "31"}.Select(Function(c) Double.Parse(d(c), Globalization.CultureInfo.InvariantCulture)).ToArray)
            End If
        Next
        Assert.Single(Lineas)
        Assert.Equal({0.0, 0, 0, 6, 0, 0}, Lineas(0).Select(Function(x) Math.Abs(x)).ToArray)
    End Sub

    <Fact>
    Public Sub ExportarReacciones_ArchivoDeTexto()
        ' Se exportan las reacciones en el arranque de las barras de tipo P (pilares): pórtico de dos
        ' pilares de 4 m y una viga de 6 m con 10 kN/m
        Dim Cargas As String = ">CASE NAME TYPE" & vbCrLf & " 1 Peso _" & vbCrLf &
                               ">CASE SPAN-LOAD MEMBER DIRECTION" & vbCrLf & " 1 -10 2 9"
        Dim E = LeerModelo(Modelo(" 1 0 0 0" & vbCrLf & " 2 0 0 4" & vbCrLf & " 3 6 0 4" & vbCrLf & " 4 6 0 0",
                                  ">MEMBER FROM TO SECTION MATERIAL NAME TYPE" & vbCrLf &
                                  " 1 1 2 1 0 P1 P" & vbCrLf & " 2 2 3 1 0 V1 V" & vbCrLf & " 3 4 3 1 0 P2 P",
                                  " 1 1 1 1 1 1 1" & vbCrLf & " 4 1 1 1 1 1 1", Cargas))
        Assert.Empty(Calcular(E))
        Dim Archivo As String = Path.Combine(CarpetaTemporal(), "reacciones.txt")
        Dim Mensajes As New List(Of String)
        Dim m = ResponderMensaje(DialogResult.OK, Mensajes)
        Dim v = AlAbrirse(Of FExportarResultados)(Sub(f)
                                                     f.TArchivo.Text = Archivo
                                                     f.ChReacciones.Checked = True
                                                     f._ChHipo_0.Checked = True
                                                     f._ChTodos_0.Checked = True
                                                     f.BAceptar.PerformClick()
                                                 End Sub)
        E.MostrarPantallaExportarResultados()
        SinFallo(v)
        SinFallo(m)
        Assert.Contains(Mensajes, Function(a) a.StartsWith("Archivo generado"))
        Dim Texto = File.ReadAllText(Archivo)
        Assert.Contains("* NOMBRE_PROYECTO=Pruebas", Texto)
        Assert.Contains("* REACCIONES", Texto)
        ' Una fila por pilar: barra, nombre, ... nudo y reacciones máxima y mínima (VZ de 30 kN)
        Dim Filas = Texto.Split({vbCrLf}, StringSplitOptions.None).Where(Function(a) a.Trim.StartsWith("1 ") OrElse a.Trim.StartsWith("3 ")).ToList
        Assert.Equal(2, Filas.Count)
        Assert.Contains("P1", Filas(0))
        Assert.Contains("P2", Filas(1))
        For Each Fila In Filas
            Assert.Contains("30", Fila)
        Next
    End Sub

    <Fact>
    Public Sub EsfuerzosDeUnEstadoAArchivoRes_OtroEstadoLosLeeAlCalcular()
        Dim E = VigaCalculada()
        Dim Res As String = Path.Combine(CarpetaTemporal(), "uniforme.res")
        Assert.True(ClEstructura.Archivo.ExportarEsfuerzos(E, Res, 1))
        Dim Texto = File.ReadAllText(Res)
        Assert.StartsWith("* CASE = 1", Texto)
        Assert.Contains("* MEMBER = 1", Texto)

        ' La misma viga sin cargas, con el estado 1 enlazado al archivo: sus esfuerzos y reacciones
        ' son los del archivo
        Dim Cargas As String = ">CASE NAME TYPE FILE" & vbCrLf & " 1 Externo _ " & Res
        Dim F = LeerModelo(Modelo(" 1 0 0 0" & vbCrLf & " 2 6 0 0", " 1 1 2 1 0", " 1 1 1 1 1 0 0" & vbCrLf & " 2 0 1 1 0 0 0", Cargas))
        Assert.Equal(Res, F.ColEstados(1).ArchivoEsfuerzos)
        Assert.Empty(Calcular(F))
        Assert.Equal(Esfuerzo(E, 1, 5, 1, 3), Esfuerzo(F, 1, 5, 1, 3), 3)
        Assert.Equal(Reaccion(E, 1, 3), Reaccion(F, 1, 3), 3)
    End Sub

End Class
