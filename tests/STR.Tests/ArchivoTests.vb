''' <summary>
''' Trabajos de archivo: leer un .str (ModLeerArchivo.LeerArchivoAscii, lo que hay tras la comprobación de la
''' clave) y, sin licencia, abrir desde la ventana principal (lee el modelo) con grabar y calcular rechazados.
''' </summary>
Public Class ArchivoTests
    Implements IDisposable

    Private ReadOnly _Carpeta As String = Path.Combine(Path.GetTempPath, "STR.Tests." & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' Antes de tocar STR: los separadores decimales (gl_SepDec) se toman de la cultura la primera vez.
        Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo("es-ES")
        Directory.CreateDirectory(_Carpeta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_Carpeta, True)
    End Sub

    ''' <summary>Copia el pórtico de prueba (o el texto dado) a la carpeta temporal y da su ruta.</summary>
    Private Function Archivo(Optional Texto As String = Nothing, Optional Nombre As String = "Portico.str") As String
        Dim Ruta = Path.Combine(_Carpeta, Nombre)
        If Texto Is Nothing Then
            File.Copy(Path.Combine(AppContext.BaseDirectory, "Portico.str"), Ruta)
        Else
            File.WriteAllText(Ruta, Texto)
        End If
        Return Ruta
    End Function

    Private Shared Function Leer(Ruta As String) As ClEstructura
        Dim Estr As New ClEstructura With {.NombreArchivo = Ruta}
        Assert.True(ModLeerArchivo.LeerArchivoAscii(Estr))
        Return Estr
    End Function

    <Fact>
    Public Sub LeerArchivoAscii_PorticoDosPilaresUnaViga()
        Dim Estr As ClEstructura
        Using C As New CerradorDialogos
            Estr = Leer(Archivo())
            Assert.Empty(C.Dialogos)
        End Using

        Assert.Equal("kN", Estr.Ud_Fza)
        Assert.Equal("m", Estr.Ud_Longitud)
        Assert.Equal("Prueba lectura", Estr.TituloProyecto)
        Assert.Equal(6, Estr.GDL)

        Assert.Equal(4, Estr.ColNudos.Count)
        Assert.Equal(5.0, Estr.ColNudos(3).X)
        Assert.Equal(0.0, Estr.ColNudos(3).Z)
        Assert.Equal(3.0, Estr.ColNudos(4).Z)
        Assert.True(Enumerable.Range(1, 6).All(Function(g) Estr.ColNudos(1).F(g) And Estr.ColNudos(4).F(g)))
        Assert.False(Estr.ColNudos(2).F(1))

        Assert.Equal(3, Estr.ColBarras.Count)
        ' La barra 3 va del nudo 4 al 3: el nudo negativo es siempre el de número menor.
        Assert.Equal({3, 4, 1}, {Estr.ColBarras(3).NNeg, Estr.ColBarras(3).NPos, Estr.ColBarras(3).Seccion})
        Assert.Equal(5.0, Estr.ColBarras(2).L, 9)
        Assert.Equal("V1", Estr.ColBarras(2).Nombre)
        Assert.Equal(2, Estr.ColSeccion.Count)
        Assert.Equal(0.15, Estr.ColSeccion(2).A)

        Assert.Equal(2, Estr.ColEstados.Count)
        Assert.Equal("Permanente", Estr.ColEstados(1).Nombre)
        With Estr.ColEstados(1).ColCargasBarra(1)
            Assert.Equal(CCargaBarra.TiposCarga.Uniforme, .Tipo)
            Assert.Equal(2, .Barra)
            Assert.Equal(9, .Direccion)
            Assert.Equal(10.0, .V1)
        End With
        With Estr.ColEstados(2).ColCargasNudo(1)
            Assert.Equal(5.0, .Carga)
            Assert.Equal(1, .Direccion)
            Assert.Equal(2, .Nudo)
        End With

        Assert.Equal(1, Estr.ColCombi.Count)
        Assert.Equal("ELU-P", Estr.ColCombi(1).TipoCombinacion)
        Assert.Equal({1.35, 1.5}, {Estr.ColCombi(1).ColCombiElem(1).Factor, Estr.ColCombi(1).ColCombiElem(2).Factor})
        Assert.False(Estr.HayCambios)
    End Sub

    ''' <summary>
    ''' Sin licencia: abrir desde los últimos archivos lee y muestra el modelo y avisa con el mensaje de STR;
    ''' grabar y calcular se rechazan con el mismo mensaje, sin escribir el archivo ni abrir el cálculo.
    ''' </summary>
    <Fact>
    Public Sub Abrir_SinLicenciaLeeElModelo_GrabarYCalcularSeRechazan()
        Dim Ruta = Archivo()
        Dim Contenido = File.ReadAllText(Ruta)
        Dim Ultimos = {"_UltimoArchivo1", "_UltimoArchivo2", "_UltimoArchivo3", "_UltimoArchivo4", "_UltimoArchivo5"}.ToDictionary(Function(a) a, Function(a) Global.STR.My.Settings(a))
        Dim Mostrar = Global.STR.My.Settings._NoMostrarLicenciaAlIniciar
        Global.STR.My.Settings._UltimoArchivo1 = Ruta
        Global.STR.My.Settings._NoMostrarLicenciaAlIniciar = True
        Try
            Using C As New CerradorDialogos, F As New FMain
                F.Show()
                Application.DoEvents()
                Assert.Equal(Ruta, F.ArchivoUltimo1MenuItem.Text)

                F.ArchivoUltimo1MenuItem.PerformClick()
                Assert.Equal(4, F.Estruct.ColNudos.Count)
                Assert.Equal(3, F.Estruct.ColBarras.Count)
                Assert.Contains("Nº NUDOS: 4", F.LInfo2.Text)
                Assert.EndsWith(Ruta, F.Text)
                Assert.Equal(Ruta, Global.STR.My.Settings._UltimoArchivo1)
                Assert.Equal(New String() {"MessageBoxForm: Datos incompletos"}, C.Dialogos)

                F.ArchivoGrabarMenuItem.PerformClick()
                Assert.Equal(2, C.Dialogos.Count)
                Assert.Equal("MessageBoxForm: Datos incompletos", C.Dialogos(1))
                Assert.Equal(Contenido, File.ReadAllText(Ruta))

                F.CalculoElasticoMenuItem.PerformClick()
                Assert.Equal(3, C.Dialogos.Count)
                Assert.Equal("MessageBoxForm: Datos incompletos", C.Dialogos(2))
                Assert.False(F.Estruct.EstaCalculada)
                F.Close()
            End Using
        Finally
            For Each u In Ultimos
                Global.STR.My.Settings(u.Key) = u.Value
            Next
            Global.STR.My.Settings._NoMostrarLicenciaAlIniciar = Mostrar
        End Try
    End Sub

    <Fact>
    Public Sub LeerArchivoAscii_ArchivoInexistente()
        Using C As New CerradorDialogos
            Dim Estr As New ClEstructura With {.NombreArchivo = Path.Combine(_Carpeta, "NoExiste.str")}
            Assert.False(ModLeerArchivo.LeerArchivoAscii(Estr))
            Assert.StartsWith("MessageBoxForm: Archivo no encontrado", C.Todo)
        End Using
    End Sub

    ''' <summary>Un encabezado desconocido se avisa y sus filas se saltan hasta el siguiente encabezado.</summary>
    <Fact>
    Public Sub LeerArchivoAscii_EncabezadoDesconocidoSeIgnora()
        Dim Texto = File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "Portico.str"))
        Texto = Texto.Replace("* NODES", "* NUDOS.VIEJOS" & vbCrLf & " 1  9  9  9" & vbCrLf & "* NODES")
        Using C As New CerradorDialogos
            Dim Estr = Leer(Archivo(Texto))
            Assert.Contains("NUDOS.VIEJOS", C.Todo)
            Assert.Equal(4, Estr.ColNudos.Count)
            Assert.Equal(0.0, Estr.ColNudos(1).X)
        End Using
    End Sub

    ''' <summary>
    ''' El formato antiguo (STRUCTURE.TYPE) da los grados de libertad por tipo y los apoyos solo con las
    ''' componentes activas: tipo 5, pórtico plano (componentes 3, 4 y 5).
    ''' </summary>
    <Fact>
    Public Sub LeerArchivoAscii_FormatoAntiguoTipoDeEstructura()
        Dim Texto = String.Join(vbCrLf, {
            "* STRUCTURE.TYPE", " 5",
            "* NODES", ">NODE X Y Z", " 1 0 0 0", " 2 4 0 0",
            "* FIXED.SUPPORTS", " 1 1 0 1"})
        Using C As New CerradorDialogos
            Dim Estr = Leer(Archivo(Texto))
            Assert.Contains("versión anterior", C.Todo)
            Assert.Equal(3, Estr.GDL)
            Assert.Equal({0, 0, 1, 2, 3, 0}, Enumerable.Range(1, 6).Select(Function(g) Estr.OrdG(g)).ToArray)
            Assert.Equal({False, False, True, False, True, False}, Enumerable.Range(1, 6).Select(Function(g) Estr.ColNudos(1).F(g)).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' Los grupos, como los escribe STR al grabar: una fila por grupo con su nombre y otra por elemento
    ''' (tipo 1 nudo, 2 barra). Cada grupo tiene sólo sus elementos.
    ''' </summary>
    <Fact>
    Public Sub LeerArchivoAscii_GruposConSusElementos()
        Dim Texto = File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "Portico.str")) & vbCrLf & String.Join(vbCrLf, {
            "* GROUPS", ">GROUP NAME", " 1 Apoyos", " 2 Pilares", "",
            ">GROUP TIPO NUMERO", " 1 1 1", " 1 1 4", " 2 2 1", " 2 2 3"}) & vbCrLf
        Using C As New CerradorDialogos
            Dim Estr = Leer(Archivo(Texto))
            Assert.Empty(C.Dialogos)
            Assert.Equal(2, Estr.ColGrupos.Count)
            Assert.Equal("Pilares", Estr.ColGrupos(2).Nombre)
            For Each g In {1, 2}
                Assert.Equal({g, g}, Estr.ColGrupos(g).ColElemGrupo.Cast(Of CElemGrupo).Select(Function(e) e.Tipo).ToArray)
            Next
            Assert.Equal({1, 4}, Estr.ColGrupos(1).ColElemGrupo.Cast(Of CElemGrupo).Select(Function(e) e.Numero).ToArray)
        End Using
    End Sub

    ''' <summary>Con coma decimal, las líneas de datos pasan sus puntos a comas; encabezados y comentarios no.</summary>
    <Fact>
    Public Sub LeeLinea_SeparadorDecimalComa()
        Assert.Equal(" 1  2,5  1250,75", ModLeerArchivo.LeeLinea(" 1  2.5  1,250.75"))
        Assert.Equal("* STRUCTURE.DOF", ModLeerArchivo.LeeLinea("* STRUCTURE.DOF"))
        Assert.Equal("C 2.5", ModLeerArchivo.LeeLinea("C 2.5"))
    End Sub

    ''' <summary>Cerrar con cambios pregunta: Cancelar no cierra, No cierra sin grabar.</summary>
    <Fact>
    Public Sub CerrarArchivo_ConCambiosPregunta()
        Dim Ruta = Archivo()
        Dim Estr = Leer(Ruta)
        Estr.HayCambios = True
        Using C As New CerradorDialogos With {.Respuesta = DialogResult.Cancel}
            Assert.False(Estr.CerrarArchivo())
            C.Respuesta = DialogResult.No
            Assert.True(Estr.CerrarArchivo())
            Assert.Equal(2, C.Dialogos.Count)
            Assert.All(C.Dialogos, Sub(d) Assert.Contains("grabar los cambios", d))
        End Using
    End Sub

End Class
