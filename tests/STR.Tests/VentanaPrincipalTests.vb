Imports System.Reflection

''' <summary>
''' Trabajos de la ventana principal (FMain) sobre el pórtico de prueba, leído tras la comprobación de la
''' clave: dibujar nudos y barras pulsando en el dibujo, la lista de hipótesis al abrir y el botón que
''' elige el diagrama de resultados.
''' </summary>
Public Class VentanaPrincipalTests
    Implements IDisposable

    Private ReadOnly _Mostrar As Boolean = Global.STR.My.Settings._NoMostrarLicenciaAlIniciar

    Public Sub New()
        Cultura()
        Global.STR.My.Settings._NoMostrarLicenciaAlIniciar = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.STR.My.Settings._NoMostrarLicenciaAlIniciar = _Mostrar
    End Sub

    Private Shared Function Portico() As ClEstructura
        Return LeerModelo(File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "Portico.str")))
    End Function

    ''' <summary>Lleva el ratón al punto (X, Y, Z) del dibujo y pulsa allí: lo que el panel P1 recibe.</summary>
    Private Shared Sub Pulsar(F As FMain, X As Double, Y As Double, Z As Double)
        Dim Sx, Sy As Single
        F.Estruct.VA.Tr_W3D_SCREEN(X, Y, Z, Sx, Sy)
        Dim Mover As New MouseEventArgs(MouseButtons.None, 0, CInt(Sx), CInt(Sy), 0)
        Dim Pulsado As New MouseEventArgs(MouseButtons.Left, 1, CInt(Sx), CInt(Sy), 0)
        For Each Evento In {"OnMouseMove", "OnMouseDown", "OnClick", "OnMouseUp"}
            Dim Args As EventArgs = If(Evento = "OnMouseMove", Mover, If(Evento = "OnClick", EventArgs.Empty, Pulsado))
            GetType(Control).GetMethod(Evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.P1, {Args})
        Next
    End Sub

    ''' <summary>
    ''' Con la selección activa, como se abre la ventana, BARRAS y dos pulsaciones en los nudos 2 y 4 hacen
    ''' la barra 2-4; NUDOS y una pulsación fuera de los nudos hace un nudo.
    ''' </summary>
    <Fact>
    Public Sub Dibujo_ConSeleccionActiva_HaceBarrasYNudos()
        Dim E = Portico()
        Using C As New CerradorDialogos, F As New FMain With {.Estruct = E}
            F.Show()
            Application.DoEvents()
            Assert.True(F.TS_Seleccionar.Checked)
            F.RaP_Barras.PerformClick()
            Pulsar(F, 0, 0, 0)
            Pulsar(F, 5, 0, 3)
            Assert.Equal(4, E.ColBarras.Count)
            Assert.Equal({2, 4}, {E.ColBarras(4).NNeg, E.ColBarras(4).NPos})
            Assert.Equal(Math.Sqrt(25 + 9), E.ColBarras(4).L, 3)

            F.RaP_Nudos.PerformClick()
            Pulsar(F, 2.5, 0, 1.5)
            Assert.Equal(5, E.ColNudos.Count)
            Assert.Empty(C.Dialogos)
            E.HayCambios = False
            F.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Con los nudos alineados a los ejes, una pulsación junto a un cruce hace el nudo en él: el del eje
    ''' (0,1)-(4,3) con el horizontal Z = 3 es (4, 0, 3), y con el eje de pendiente opuesta (0,7)-(2,6),
    ''' (6, 0, 4).
    ''' </summary>
    <Fact>
    Public Sub Dibujo_NudoEnElCruceDeDosEjes()
        Dim E = Portico()
        E.ColEjes.Add(New CEje With {.Nombre = "A", .Plano = "XZ", .Todo = True, .V1 = 0, .W1 = 1, .V2 = 4, .W2 = 3})
        E.ColEjes.Add(New CEje With {.Nombre = "B", .Plano = "XZ", .Todo = True, .V1 = 0, .W1 = 3, .V2 = 5, .W2 = 3})
        E.ColEjes.Add(New CEje With {.Nombre = "C", .Plano = "XZ", .Todo = True, .V1 = 0, .W1 = 7, .V2 = 2, .W2 = 6})
        Using C As New CerradorDialogos, F As New FMain With {.Estruct = E}
            F.Show()
            Application.DoEvents()
            F.TSB_EjesAlinearNudos.Checked = True
            F.RaP_Nudos.PerformClick()
            Pulsar(F, 4.1, 0, 2.9)
            Assert.Empty(C.Dialogos)
            Assert.Equal(5, E.ColNudos.Count)
            Assert.Equal({4.0, 0.0, 3.0}, {E.ColNudos(5).X, E.ColNudos(5).Y, E.ColNudos(5).Z})
            Pulsar(F, 5.9, 0, 4.1)
            Assert.Equal(6, E.ColNudos.Count)
            Assert.Equal({6.0, 0.0, 4.0}, {E.ColNudos(6).X, E.ColNudos(6).Y, E.ColNudos(6).Z})
            E.HayCambios = False
            F.Close()
        End Using
    End Sub

    ''' <summary>Abrir con la ventana ya en estados rellena la lista de hipótesis con los del archivo.</summary>
    <Fact>
    Public Sub Abrir_RellenaLaListaDeHipotesis()
        Dim Ruta = Path.Combine(CarpetaTemporal(), "Portico.str")
        File.Copy(Path.Combine(AppContext.BaseDirectory, "Portico.str"), Ruta)
        Dim Ultimo = Global.STR.My.Settings._UltimoArchivo1
        Global.STR.My.Settings._UltimoArchivo1 = Ruta
        Try
            Using C As New CerradorDialogos, F As New FMain
                F.Show()
                Application.DoEvents()
                Assert.Equal(0, F.CoHipotesisTipo.SelectedIndex)
                F.ArchivoUltimo1MenuItem.PerformClick()
                Assert.Equal({"", "1 - Permanente", "2 - Viento"}, F.CoHipotesisNumero.Items.Cast(Of String).ToArray)
                F.Close()
            End Using
        Finally
            Global.STR.My.Settings._UltimoArchivo1 = Ultimo
        End Try
    End Sub

    ''' <summary>
    ''' Calculada la estructura, la vista de resultados muestra el botón del diagrama; con él se elige el
    ''' flector My y la ventana pasa a su fase.
    ''' </summary>
    <Fact>
    Public Sub Resultados_BotonDelDiagramaEligeLaLey()
        Dim E = Portico()
        Calcular(E)
        Using C As New CerradorDialogos, F As New FMain With {.Estruct = E}
            C.AlAbrir = Function(d)
                            Dim D1 = TryCast(d, FDiagrama)
                            If D1 Is Nothing Then Return False
                            D1._o_diagram_5.Checked = True
                            D1.BCerrar.PerformClick()
                            Return True
                        End Function
            F.Show()
            Application.DoEvents()
            Llamar(F, "PonerVistaEstructuraCalculada", False)
            Assert.Equal(310, ModGlobal.Fase)
            Assert.True(F.B_tipos_esf.Visible)
            F.B_tipos_esf.PerformClick()
            Assert.Equal(305, ModGlobal.Fase)
            Assert.Contains("My - Flector", F.B_tipos_esf.Text)
            ' Sólo la elección y el cálculo de los diagramas; ningún error
            Assert.All(C.Dialogos, Sub(d) Assert.StartsWith("FDiagrama", d))
            ModGlobal.Fase = 0
            F.Close()
        End Using
    End Sub

End Class
