''' <summary>
''' Cálculo lineal, P-Delta y líneas de influencia, contra valores a mano. Empiezan tras la
''' comprobación de la clave: el modelo se lee con LeerArchivoAscii y se calcula con FCalcular.
''' </summary>
Public Class CalculoTests

    ' Viga de 6 m en X, carga de 10 kN/m en Z global (dirección 9; en STR Z es la de la gravedad)
    Private Const Viga2Nudos As String = " 1 0 0 0" & vbCrLf & " 2 6 0 0"
    Private Const CargaUniforme As String = ">CASE NAME TYPE" & vbCrLf & " 1 Uniforme _" & vbCrLf &
                                            ">CASE SPAN-LOAD MEMBER DIRECTION" & vbCrLf & " 1 -10 1 9"

    Friend Shared Function VigaBiapoyada(Optional NPI As Integer = 10) As String
        ' Nudo 1: X, Y, Z y giro X fijos; nudo 2: Y y Z. El material lo da la sección.
        Return Modelo(Viga2Nudos, " 1 1 2 1 0", " 1 1 1 1 1 0 0" & vbCrLf & " 2 0 1 1 0 0 0", CargaUniforme, NPI:=NPI)
    End Function

    <Fact>
    Public Sub VigaBiapoyada_ReaccionesYMomentoEnElCentro()
        Dim E = LeerModelo(VigaBiapoyada())
        Assert.Empty(Calcular(E))
        ' qL/2 en cada apoyo, y la suma es la carga total
        Assert.Equal(30, Math.Abs(Reaccion(E, 1, 3)), 6)
        Assert.Equal(30, Math.Abs(Reaccion(E, 2, 3)), 6)
        Assert.Equal(60, Reaccion(E, 1, 3) + Reaccion(E, 2, 3), 6)
        ' qL²/8 en el centro y nada en los apoyos
        Assert.Equal(45, Math.Abs(Esfuerzo(E, 1, 5, 1, 3)), 6)
        Assert.Equal(0, Esfuerzo(E, 1, 5, 1, 0), 6)
        Assert.Equal(0, Esfuerzo(E, 1, 5, 1, 6), 6)
        ' Flecha 5qL⁴/384EI
        Dim D(3), G(3) As Double
        E.DimeValorMovimientoPunto(D, G, 0, 0, 1, 0, 1, 3, E.Barra_Inercia(1, 5), E.Barra_Inercia(1, 6), False)
        Assert.Equal(5 * 10 * 6 ^ 4 / (384 * 210000000.0 * 0.0001), Math.Abs(D(3)), 6)
    End Sub

    <Fact>
    Public Sub VigaBiempotrada_MomentosDeEmpotramiento()
        Dim E = LeerModelo(Modelo(Viga2Nudos, " 1 1 2 1 0", " 1 1 1 1 1 1 1" & vbCrLf & " 2 1 1 1 1 1 1", CargaUniforme))
        Assert.Empty(Calcular(E))
        Assert.Equal(30, Math.Abs(Reaccion(E, 1, 3)), 6)
        ' qL²/12 en los extremos, qL²/24 en el centro y de signo contrario
        Assert.Equal(30, Math.Abs(Reaccion(E, 1, 5)), 6)
        Assert.Equal(30, Math.Abs(Esfuerzo(E, 1, 5, 1, 0)), 6)
        Assert.Equal(30, Math.Abs(Esfuerzo(E, 1, 5, 1, 6)), 6)
        Assert.Equal(15, Math.Abs(Esfuerzo(E, 1, 5, 1, 3)), 6)
        Assert.True(Esfuerzo(E, 1, 5, 1, 0) * Esfuerzo(E, 1, 5, 1, 3) < 0)
    End Sub

    ''' <summary>
    ''' Viga biapoyada con el giro X libre en los dos apoyos: el giro de la barra sobre su eje es un
    ''' mecanismo (pivote nulo). El cálculo lo avisa y sigue; lo demás sale como en la viga biapoyada.
    ''' </summary>
    <Fact>
    Public Sub VigaConTorsionLibre_AvisaDelMecanismoYDaLasReacciones()
        Dim E = LeerModelo(Modelo(Viga2Nudos, " 1 1 2 1 0", " 1 1 1 1 0 0 0" & vbCrLf & " 2 0 1 1 0 0 0", CargaUniforme))
        Assert.Contains(Calcular(E), Function(a) a.StartsWith("Matriz de rigidez singular"))
        Assert.Equal(30, Math.Abs(Reaccion(E, 1, 3)), 6)
        Assert.Equal(30, Math.Abs(Reaccion(E, 2, 3)), 6)
        Assert.Equal(45, Math.Abs(Esfuerzo(E, 1, 5, 1, 3)), 6)
    End Sub

    <Fact>
    Public Sub Portico_CumpleElEquilibrioGlobal()
        ' Pilares de 4 m en X = 0 y X = 6, viga de 6 m; 20 kN en X en la cabeza del pilar 1 y
        ' 10 kN/m en Z en la viga
        Dim Cargas As String = ">CASE NAME TYPE" & vbCrLf & " 1 Viento_y_peso _" & vbCrLf &
                               ">CASE PX NODE" & vbCrLf & " 1 20 2" & vbCrLf &
                               ">CASE SPAN-LOAD MEMBER DIRECTION" & vbCrLf & " 1 -10 2 9"
        Dim E = LeerModelo(Modelo(" 1 0 0 0" & vbCrLf & " 2 0 0 4" & vbCrLf & " 3 6 0 4" & vbCrLf & " 4 6 0 0",
                                  " 1 1 2 1 0" & vbCrLf & " 2 2 3 1 0" & vbCrLf & " 3 4 3 1 0",
                                  " 1 1 1 1 1 1 1" & vbCrLf & " 4 1 1 1 1 1 1", Cargas))
        ' El propio cálculo comprueba el equilibrio de cada nudo y lista los desequilibrios
        Assert.Empty(Calcular(E))
        Dim Rx = Reaccion(E, 1, 1) + Reaccion(E, 4, 1)
        Dim Rz = Reaccion(E, 1, 3) + Reaccion(E, 4, 3)
        Assert.Equal(-20, Rx, 6)
        Assert.Equal(60, Rz, 6)
        ' Momentos respecto al eje Y por el nudo 1 (z·Fx - x·Fz): reacciones + cargas = 0
        ' (la carga en X a 4 m de altura y la resultante de la viga, -60 en Z, a 3 m)
        Dim My = Reaccion(E, 1, 5) + Reaccion(E, 4, 5) - Reaccion(E, 4, 3) * 6
        Assert.Equal(0, My + 20 * 4 + 60 * 3, 6)
        ' Nada fuera del plano del pórtico
        Assert.Equal(0, Reaccion(E, 1, 2) + Reaccion(E, 4, 2), 6)
    End Sub

    Private Shared Function MensulaComprimida() As ClEstructura
        ' Pilar de 5 m empotrado en la base, 500 kN de compresión y 10 kN horizontales en cabeza;
        ' la combinación 1 se calcula con P-Delta
        Dim Cargas As String = ">CASE NAME TYPE" & vbCrLf & " 1 Cabeza _" & vbCrLf &
                               ">CASE PZ NODE" & vbCrLf & " 1 -500 2" & vbCrLf &
                               ">CASE PX NODE" & vbCrLf & " 1 10 2"
        Dim Combi As String = "* COMBINATIONS" & vbCrLf & ">COMBI NAME DIM_COLUMNS DIM_FOUNDATION TYPE PDELTA" & vbCrLf &
                              " 1 ELU 0 0 ELU-P 1" & vbCrLf & ">COMBI CASE COEF MAIN" & vbCrLf & " 1 1 1 1"
        Return LeerModelo(Modelo(" 1 0 0 0" & vbCrLf & " 2 0 0 5", " 1 1 2 1 0", " 1 1 1 1 1 1 1", Cargas, Combi))
    End Function

    <Fact>
    Public Sub PDelta_MensulaComprimidaTieneMasMomentoQueLineal()
        Dim E = MensulaComprimida()
        Assert.True(E.ColCombi(1).CalcularSegundoOrden)
        Assert.Empty(Calcular(E))
        Dim Lineal = Math.Abs(Esfuerzo(E, 1, 5, 1, 0))
        Assert.Equal(50, Lineal, 6)
        ' Un paso de P-Delta local como en ClEstructura.CalculoPDeltaCombi: el axil de la combinación
        ' en el centro de cada barra entra en su rigidez y se vuelve a calcular
        Dim V, Axil As Double
        E.DimeValorEsfuerzoPunto(V, Axil, 2, 1, 1, 1, E.ColBarras(1).L / 2)
        Assert.Equal(500, Math.Abs(Axil), 6)
        E.ColBarras(1).AxilPDelta = Axil
        Assert.Empty(Calcular(E))
        Dim PDelta = Math.Abs(Esfuerzo(E, 1, 5, 1, 0))
        ' Ménsula con axil P y carga H en cabeza: M = H·tan(kL)/k, k = √(P/EI)
        Dim k = Math.Sqrt(500 / (210000000.0 * 0.0001))
        Assert.True(PDelta > Lineal * 1.2, "P-Delta " & PDelta & " frente a lineal " & Lineal)
        Assert.Equal(10 * Math.Tan(k * 5) / k, PDelta, 3)
    End Sub

    <Fact>
    Public Sub PDeltaGlobal_ElNudoDesplazadoAumentaElDesplome()
        Dim E = MensulaComprimida()
        Assert.Empty(Calcular(E))
        Dim D(3), G(3) As Double
        E.DimeValorMovimientoPunto(D, G, 0, 0, 1, 0, 1, 5, E.Barra_Inercia(1, 5), E.Barra_Inercia(1, 6), False)
        Dim Lineal = D(1)
        ' Un paso de P-Delta global como en ClEstructura.CalculoPDeltaCombi: la cabeza se mueve lo que
        ' se desplazó y se calcula con el nudo donde quedó
        E.ColNudos(2).Incrementar(1, Lineal)
        Assert.Empty(AbrirCalculo(E, New FCalcular With {.Estr = E, .NudosDesplazados = True}))
        ' La carga vertical desplazada suma P·Δ en la base, y el desplome crece
        Assert.Equal(50 + 500 * Math.Abs(Lineal), Math.Abs(Esfuerzo(E, 1, 5, 1, 0)), 2)
        E.DimeValorMovimientoPunto(D, G, 0, 0, 1, 0, 1, E.ColBarras(1).L, E.Barra_Inercia(1, 5), E.Barra_Inercia(1, 6), False)
        Assert.True(Math.Abs(D(1)) > Math.Abs(Lineal) * 1.1, "Desplome " & D(1) & " frente a lineal " & Lineal)
    End Sub

    <Fact>
    Public Sub LineaInfluencia_ReaccionDeVigaBiapoyada_LosEstadosConservanSusResultados()
        ' NPI = 4: la carga unidad recorre la barra en x = 0; 1,5; 3; 4,5 y 6
        Dim E = LeerModelo(VigaBiapoyada(4))
        Assert.Empty(Calcular(E))
        E.ColBarras(1).Selected = True
        E.ColBarras.Hay_seleccion = True
        E.LI_Barra = 1
        E.LI_Distancia = 0
        E.LeyActual = 3
        Dim Estados As Integer = E.ColEstados.Count
        ' La ventana de cálculo calcula al mostrarse; si se quedara abierta con avisos (enseña
        ' entonces su botón de cerrar), se recogen y se cierra
        Dim Avisos As New List(Of String)
        AlAbrirse(Function(f) TypeOf f Is FCalcular AndAlso f.Controls.Find("b_cerrar", True)(0).Visible,
                  Sub(f)
                      For Each a In DirectCast(f.Controls.Find("l_error", True)(0), ListBox).Items
                          If CStr(a) <> "" Then Avisos.Add(CStr(a))
                      Next
                      f.Close()
                  End Sub)
        ' Como FMain tras FLinInfl: carga en Z global
        Assert.True(E.CalcularLI(False, 3))
        CancelarEsperas()
        Assert.Empty(Avisos)
        ' Los estados de la carga unidad se quitan al acabar
        Assert.Equal(Estados, E.ColEstados.Count)
        ' El cortante en el apoyo 1 es su reacción: (L - a) / L
        For i As Integer = 1 To 3
            Assert.Equal((4 - i) / 4, Math.Abs(E.VECT_ZMAX(1, i)), 6)
        Next
        ' Y el estado 1 sigue con sus esfuerzos y su flecha
        Assert.Equal(45, Math.Abs(Esfuerzo(E, 1, 5, 1, 3)), 6)
        Assert.Equal(0, Esfuerzo(E, 1, 5, 1, 0), 6)
        Dim D(3), G(3) As Double
        E.DimeValorMovimientoPunto(D, G, 0, 0, 1, 0, 1, 3, E.Barra_Inercia(1, 5), E.Barra_Inercia(1, 6), False)
        Assert.Equal(5 * 10 * 6 ^ 4 / (384 * 210000000.0 * 0.0001), Math.Abs(D(3)), 6)
        ModGlobal.Fase = 0
    End Sub

    <Fact>
    Public Sub EnvolventeDeCombinaciones_ConcomitanteDelMinimoValorAbsoluto()
        ' Ménsula vertical de 5 m con cargas en Z en la cabeza: A -10, B 2 y D -5. La combinación 1
        ' es la envolvente excluyente de A y B (axil de 2 a 10 en valor absoluto); la 2, el estado D
        Dim Cargas As String = ">CASE NAME TYPE" & vbCrLf & " 1 A _" & vbCrLf & " 2 B _" & vbCrLf & " 3 D _" & vbCrLf &
                               ">CASE PZ NODE" & vbCrLf & " 1 -10 2" & vbCrLf & " 2 2 2" & vbCrLf & " 3 -5 2"
        Dim Otros As String = String.Join(vbCrLf, {
            "* CASES.ENVELOPES", ">ENVOL NAME TYPE", " 1 AB 0", "", ">ENVOL CASE INCLUDE", " 1 1 -1", " 1 2 -1", "",
            "* COMBINATIONS", ">COMBI NAME DIM_COLUMNS DIM_FOUNDATION TYPE PDELTA", " 1 C1 0 0 ELU-P 0", " 2 C2 0 0 ELU-P 0", "",
            ">COMBI CASE COEF MAIN", " 2 3 1 1", "", ">COMBI ENVOL COEF MAIN", " 1 1 1 1", "",
            "* COMBI.ENVELOPES", ">ENV_CO NAME", " 1 EC", "", ">ENV_CO COMBI INCLUDE", " 1 1 -1", " 1 2 -1", ""})
        Dim E = LeerModelo(Modelo(" 1 0 0 0" & vbCrLf & " 2 0 0 5", " 1 1 2 1 0", " 1 1 1 1 1 1 1", Cargas, Otros))
        Assert.Empty(Calcular(E))
        Assert.Equal(5, Math.Abs(Esfuerzo(E, 3, 1, 1, 2.5)), 6)
        ' Con el axil concomitante de menor valor absoluto (criterio 4) manda la combinación 1, con
        ' su estado B (2), y no la 2 (5)
        Dim VMax, VMin As Double
        Assert.True(E.DimeValorEsfuerzoPunto(VMax, VMin, 3, 1, 1, 1, 2.5, 1, 4))
        Assert.Equal(2, Math.Abs(VMax), 6)
        Assert.Equal(VMax, VMin, 6)
    End Sub

End Class
