Imports System.IO

''' <summary>
''' Trabajos de modelado: geometría (generación automática), sus ediciones (dividir, desplazar, copiar,
''' alinear, rótulas, borrar, intercambiar), secciones y materiales, apoyos y cargas (peso propio,
''' pretensado, copia de cargas, hipótesis). Cada prueba lee el pórtico de prueba como lo abre el
''' programa y lo edita con las pantallas de ClEstructura, que se abren sin modal y se pulsan.
''' </summary>
Public Class ModeloTests

    ''' <summary>
    ''' Pórtico de prueba (Z hacia abajo, como el peso propio): nudos 1 (0,0,0), 2 (0,0,-3), 3 (5,0,-3) y
    ''' 4 (5,0,0), empotrados en 1 y 4; pilares 1-2 y 4-3 de sección 1 (A 0,09), viga 2-3 de sección 2
    ''' (A 0,15); las barras toman el material (hormigón, densidad 25) de su sección. Estado 1: 10 kN/m
    ''' en la viga hacia +Z (dirección 9); estado 2: PX 5 en el nudo 2.
    ''' </summary>
    Private Shared Function Portico() As ClEstructura
        ' Builds the model as the text the program opens. Each "* " line starts a block, and a ">"
        ' line names the columns of the rows under it. A MATERIAL of 0 on a member defers to the
        ' section's material. In LOADS, case 1 puts 10 on member 2 in direction 9, and case 2 puts
        ' PX 5 on node 2. The later assertions depend on these numbers: node and bar counts,
        ' lengths of 3 and 5, areas 0.09 and 0.15, and a density of 25.
        Dim T As New List(Of String) From {
            "* STR.VERSION", "    1-0-0-0", "",
            "* STRUCTURE.DOF", "    1    2    3    4    5    6", "",
            "* STRUCTURE.RELEASES", "    1    1    1    1    1    1", "",
            "* STRUCTURE.SHEAR_DEFORMATION", "    0", "",
            "* STRUCTURE.FORCE_UNIT", "    kN", "",
            "* STRUCTURE.LENGHT_UNIT", "    m", "",
            "* STRUCTURE.N_MEMBER_DIVISIONS", "    20", "",
            "* MATERIALS.FORCE_UNIT", " kN", "",
            "* MATERIALS.LENGHT_UNIT", " m", "",
            "* MATERIALS", "> MATERIAL E RO MU TERM G NAME",
            "  1 30000000 25 0.2 0.00001 12500000 Hormigon", "",
            "* SECTIONS", ">SECTION ID A I1 I2 J UD_L UD_LV UD_FZA MATERIAL K NO_CALC NAME FAMILY",
            " 1 P30x30 0.09 0.000675 0.000675 0.00114 m - kN 1 1.2 0 Pilar _",
            " 2 V30x50 0.15 0.003125 0.001125 0.00282 m - kN 1 1.2 0 Viga _", "",
            "* NODES", ">NODE X Y Z", " 1 0 0 0", " 2 0 0 -3", " 3 5 0 -3", " 4 5 0 0", "",
            "* MEMBERS", ">MEMBER FROM TO SECTION MATERIAL", " 1 1 2 1 0", " 2 2 3 2 0", " 3 4 3 1 0", "",
            "* FIXED.SUPPORTS", " 1 1 1 1 1 1 1", " 4 1 1 1 1 1 1", "",
            "* LOADS", ">CASE NAME TYPE", " 1 Permanente _", " 2 Viento _",
            ">CASE SPAN-LOAD MEMBER DIRECTION", " 1 10 2 9",
            ">CASE PX NODE", " 2 5 2", ""}
        ' Lines are joined with CRLF and end with a final CRLF before LeerModelo parses them. Each
        ' call returns a new structure, so a test that edits or calculates one model never affects
        ' another test.
        Return LeerModelo(String.Join(vbCrLf, T) & vbCrLf)
    End Function

    ''' <summary>Suma de las reacciones del estado Est en la dirección Gdl en los apoyos 1 y 4.</summary>
    Private Shared Function SumaReacciones(E As ClEstructura, Gdl As Integer, Est As Integer) As Double
        ' Nodes 1 and 4 are the only supports, so their sum is the total reaction of the state in
        ' that direction. For example, direction 3 in state 1 must balance 10 kN/m × 5 m = 50.
        Return Reaccion(E, 1, Gdl, Est) + Reaccion(E, 4, Gdl, Est)
    End Function

    ''' <summary>
    ''' Marks each given bar as selected and raises the collection's Hay_seleccion flag. The screens
    ''' that act "on the selection" are given both, as the tests that use selection expect.
    ''' </summary>
    Private Shared Sub Seleccionar(E As ClEstructura, ParamArray Barras() As Integer)
        For Each Ib In Barras
            E.ColBarras(Ib).Selected = True
        Next
        E.ColBarras.Hay_seleccion = True
    End Sub

#Region "Geometría"

    ''' <summary>
    ''' Generation on top of the existing frame checks that nodes and bars that coincide with the
    ''' grid are merged rather than duplicated.
    ''' </summary>
    <Fact>
    Public Sub Geometria_GeneracionAutomatica_RejillaDePilaresYVigasConPiesEmpotrados()
        Dim E = Portico()
        ' Nudos0 is 4. Nodes with a higher index are the generated ones whose supports are checked
        ' below.
        Dim Nudos0 = E.ColNudos.Count, Barras0 = E.ColBarras.Count
        Using F As New FGenera With {.Estr = E}
            F.Show()
            ' 2 bays of 5 m in X, 1 bay of 4 m in Y and 2 floors of 3 m give 3 × 2 nodes per level
            ' on 3 levels.
            F.TVanosX.Text = "2" : F.TLuzX.Text = "5"
            F.TVanosY.Text = "1" : F.TLuzY.Text = "4"
            F.TPlantas.Text = "2" : F.TAltura.Text = "3"
            F.TSeccionPilares.Text = "1" : F.TSeccionVigas.Text = "2"
            F.ChEmpotrar.Checked = True
            F.BAceptar.PerformClick()
        End Using
        ' 3 × 2 × 3 nudos; los 4 del pórtico que ya había coinciden con la rejilla y no se repiten
        Assert.Equal(18, E.ColNudos.Count)
        ' 6 pilares y 4 + 3 vigas por planta; las 3 barras del pórtico ya estaban y no se repiten
        Assert.Equal(Barras0 + 26 - 3, E.ColBarras.Count)
        ' Counts bars by section: section 1 for columns, section 2 for beams. It also adds up all
        ' lengths as a global check that no bar is missing, duplicated or misplaced.
        Dim Pilares = 0, Vigas = 0, SumaL = 0.0
        For Ib = 1 To E.ColBarras.Count
            With E.ColBarras(Ib)
                ' Every section 1 bar must be one storey high. Checking to 9 decimals catches a
                ' column joined to a wrong node.
                If .Seccion = 1 Then Pilares += 1 : Assert.Equal(3, .L, 9)
                If .Seccion = 2 Then Vigas += 1
                SumaL += .L
            End With
        Next
        Assert.Equal(12, Pilares)
        Assert.Equal(14, Vigas)
        ' 12 columns × 3 m plus, on each of the two floors, 4 X-beams of 5 m and 3 Y-beams of 4 m:
        ' 36 + 2 × 32 = 100.
        Assert.Equal(12 * 3 + 2 * (4 * 5 + 3 * 4), SumaL, 9)
        ' Pies empotrados (Z = 0) y cabezas libres
        For i = 1 To E.ColNudos.Count
            For g = 1 To 6
                ' Nodes at Z = 0 must have all 6 degrees of freedom fixed. Elsewhere only
                ' generated nodes are checked for being free, so the frame's own nodes 2 and 3 are
                ' left out.
                If E.ColNudos(i).Z = 0 Then Assert.True(E.ColNudos(i).F(g)) Else If i > Nudos0 Then Assert.False(E.ColNudos(i).F(g))
            Next
        Next
        ' The generation must mark the model as changed, so that unsaved work is detected.
        Assert.True(E.HayCambios)
    End Sub

    <Fact>
    Public Sub Geometria_GeneracionAutomatica_DatosIncorrectosNoCreanNada()
        Dim E = Portico()
        ' CerradorDialogos collects the text of the message boxes that open, so the error can be
        ' checked without anyone clicking.
        Using C As New CerradorDialogos, F As New FGenera With {.Estr = E}
            F.Show()
            ' A storey height of 0 is invalid, and the screen must refuse before it creates any
            ' node or bar.
            F.TAltura.Text = "0"
            F.BAceptar.PerformClick()
            Assert.Contains("Datos incorrectos", C.Todo)
        End Using
        ' The frame is unchanged: 4 nodes and 3 bars.
        Assert.Equal(4, E.ColNudos.Count)
        Assert.Equal(3, E.ColBarras.Count)
    End Sub

    <Fact>
    Public Sub Geometria_EjeParaleloAUnEjeInclinado()
        Dim E = Portico()
        ' The axis runs from (0,0) to (4,3). It is 5 long with unit direction (0.8, 0.6), so its
        ' perpendicular is (-0.6, 0.8).
        E.ColEjes.Add(New CEje With {.Nombre = "A", .V1 = 0, .W1 = 0, .V2 = 4, .W2 = 3})
        Using F As New FEjes With {.Estr = E}
            F.Show()
            ' List item 0 is axis A, the only one present.
            F.LV.Items(0).Selected = True
            F.TDistancia.Text = "5"
            F.BGenerar.PerformClick()
        End Using
        ' A second axis was created. Below, index 1 of ColEjes holds the generated axis named B.
        Assert.Equal(2, E.ColEjes.Count)
        ' A 5 m del eje (0,0)-(4,3), por su perpendicular: (-3,4)-(1,7)
        With E.ColEjes(1)
            Assert.Equal("B", .Nombre)
            ' Each end is moved 5 × (-0.6, 0.8) = (-3, 4): (0,0) becomes (-3,4) and (4,3) becomes
            ' (1,7).
            Assert.Equal(-3, .V1, 9)
            Assert.Equal(4, .W1, 9)
            Assert.Equal(1, .V2, 9)
            Assert.Equal(7, .W2, 9)
        End With
    End Sub

#End Region

#Region "Edición de la geometría"

    <Fact>
    Public Sub Edicion_DividirViga_CopiaSuCargaYNoCambiaElResultado()
        ' First the undivided frame is calculated to record the vertical reaction (direction 3)
        ' and the moment (direction 5) at node 1 in state 1. The divided model must reproduce
        ' both.
        Dim E = Portico()
        Assert.Empty(Calcular(E))
        Dim R1 = Reaccion(E, 1, 3, 1), M1 = Reaccion(E, 1, 5, 1)

        ' A fresh frame is loaded so the division starts from an uncalculated model identical to
        ' the reference.
        E = Portico()
        Using F As New FDividirBarras With {.Estr = E, ._Barra = 2}
            F.Show()
            ' Five parts add 4 internal nodes and 4 bars. Bar 2 keeps its number and becomes the
            ' first 1 m piece.
            F.TPartes.Text = "5"
            F.BAceptar.PerformClick()
        End Using
        Assert.Equal(8, E.ColNudos.Count)
        Assert.Equal(7, E.ColBarras.Count)
        Assert.Equal(1, E.ColBarras(2).L, 9)
        ' The uniform load on the beam is copied to each of the five pieces, so state 1 keeps a
        ' total of 10 × 5 = 50.
        Assert.Equal(5, E.ColEstados(1).ColCargasBarra.Count)
        ' An empty result from Calcular is what every test here takes as a calculation that went
        ' through.
        Assert.Empty(Calcular(E))
        Assert.Equal(50, Math.Abs(SumaReacciones(E, 3, 1)), 6)
        Assert.Equal(R1, Reaccion(E, 1, 3, 1), 6)
        Assert.Equal(M1, Reaccion(E, 1, 5, 1), 6)
    End Sub

    <Fact>
    Public Sub Edicion_DividirBarras_PorDistanciaYEnDos()
        Dim E = Portico()
        Seleccionar(E, 1, 3)
        Using F As New FDividirBarras With {.Estr = E}
            F.Show()
            ' With RaDistancia, each selected 3 m column is cut every 2 m, which leaves a 2 m
            ' piece and a 1 m remainder.
            F.RaDistancia.Checked = True
            F.TDistancia.Text = "2"
            F.BAceptar.PerformClick()
        End Using
        ' Pilares de 3 m en tramos de 2 y 1; el estado 2, sin cargas en barras, no estorba
        Assert.Equal(5, E.ColBarras.Count)
        ' The original bar keeps the first 2 m. The remainder of bar 1 becomes the new bar 4,
        ' which shows that new pieces are numbered after the existing bars.
        Assert.Equal(2, E.ColBarras(1).L, 9)
        Assert.Equal(1, E.ColBarras(4).L, 9)

        E = Portico()
        Using F As New FDividirBarras With {.Estr = E, ._Barra = 2}
            F.Show()
            F.RaDos.Checked = True
            ' The value is written with a decimal comma, matching the es-ES culture that
            ' InicioTests sets before STR takes its separators. The cut at 1.5 leaves 1.5 + 3.5 =
            ' 5.
            F.TX.Text = "1,5"
            F.BAceptar.PerformClick()
        End Using
        Assert.Equal(4, E.ColBarras.Count)
        Assert.Equal(1.5, E.ColBarras(2).L, 9)
        Assert.Equal(3.5, E.ColBarras(4).L, 9)
    End Sub

    <Fact>
    Public Sub Edicion_DividirBarraConCargaPuntual_SeNiega()
        Dim E = Portico()
        ' Adds a point load to bar 2 in state 1, so the state now holds two bar loads: the uniform
        ' one and this one.
        E.ColEstados(1).ColCargasBarra.Add(E, 2, 9, CCargaBarra.TiposCarga.Puntual, "-20", "", "2", "")
        Using C As New CerradorDialogos, F As New FDividirBarras With {.Estr = E, ._Barra = 2}
            F.Show()
            F.BAceptar.PerformClick()
            Assert.Contains("No puedo dividir barras cargadas: Barra 2", C.Todo)
        End Using
        Assert.Equal(3, E.ColBarras.Count)
        Assert.Equal(4, E.ColNudos.Count)

        ' Tampoco en tramos de una longitud dada: la carga puntual se copiaría a cada tramo
        Using C As New CerradorDialogos, F As New FDividirBarras With {.Estr = E, ._Barra = 2}
            F.Show()
            F.RaDistancia.Checked = True
            F.TDistancia.Text = "2"
            F.BAceptar.PerformClick()
            Assert.Contains("No puedo dividir barras cargadas: Barra 2", C.Todo)
        End Using
        Assert.Equal(3, E.ColBarras.Count)
        ' Both loads remain, and nothing was copied.
        Assert.Equal(2, E.ColEstados(1).ColCargasBarra.Count)
    End Sub

    <Fact>
    Public Sub Edicion_DesplazarNudoYCopiarSeleccion()
        Dim E = Portico()
        ' Accion 2 moves one node (node 3) by the given offsets.
        Using F As New FDesplazar With {.Estr = E, .Accion = 2, ._Nudo = 3}
            F.Show()
            F.TDx.Text = "1"
            F.BAceptar.PerformClick()
        End Using
        Assert.Equal(6, E.ColNudos(3).X, 9)
        ' The beam now runs from (0,0,-3) to (6,0,-3), and the column 4-3 runs from (5,0,0) to
        ' (6,0,-3): √(1² + 3²).
        Assert.Equal(6, E.ColBarras(2).L, 9)
        Assert.Equal(Math.Sqrt(1 + 9), E.ColBarras(3).L, 4)

        ' Copia de la viga dos veces a 4 m en Y
        Seleccionar(E, 2)
        ' Accion 1 copies the selection. Two copies of the beam at 4 m steps in Y add 2 nodes and
        ' 1 bar each.
        Using F As New FDesplazar With {.Estr = E, .Accion = 1}
            F.Show()
            F.TDy.Text = "4"
            F.TCopias.Text = "2"
            F.BAceptar.PerformClick()
        End Using
        Assert.Equal(8, E.ColNudos.Count)
        Assert.Equal(5, E.ColBarras.Count)
        ' Bar 5 is the second copy, so its end lies 2 × 4 = 8 m away in Y. It keeps the section
        ' and the 6 m length of the moved beam.
        Assert.Equal(8, E.ColNudos(E.ColBarras(5).NPos).Y, 9)
        Assert.Equal(2, E.ColBarras(5).Seccion)
        Assert.Equal(6, E.ColBarras(5).L, 9)
    End Sub

    <Fact>
    Public Sub Edicion_DesplazarSeleccion_MueveLosNudosDeLasBarrasSeleccionadas()
        Dim E = Portico()
        Seleccionar(E, 2)
        ' Accion 0 moves, with no copy, every node of the selected bars. Bars that share those
        ' nodes stretch with them.
        Using F As New FDesplazar With {.Estr = E, .Accion = 0}
            F.Show()
            F.TDz.Text = "1"
            F.BAceptar.PerformClick()
        End Using
        ' Nodes 2 and 3 go from Z = -3 to -2. Node 1 stays, so the column 1-2 shortens to 2 m.
        Assert.Equal(-2, E.ColNudos(2).Z, 9)
        Assert.Equal(-2, E.ColNudos(3).Z, 9)
        Assert.Equal(0, E.ColNudos(1).Z, 9)
        Assert.Equal(2, E.ColBarras(1).L, 9)
    End Sub

    <Fact>
    Public Sub Edicion_AlinearNudosSeleccionados()
        Dim E = Portico()
        E.ColNudos(3).Selected = True
        E.ColNudos(4).Selected = True
        E.ColNudos.Hay_seleccion = True
        Using F As New FAlinear With {.Estr = E}
            F.Show()
            ' Index 0 of the coordinate list is X, as the assertions below confirm.
            F.CoCoordenada.SelectedIndex = 0
            F.TValor.Text = "6"
            F.BAceptar.PerformClick()
        End Using
        Assert.Equal(6, E.ColNudos(3).X, 9)
        Assert.Equal(6, E.ColNudos(4).X, 9)
        ' Node 2 was not selected and keeps X = 0, so the beam 2-3 grows to 6 m.
        Assert.Equal(0, E.ColNudos(2).X, 9)
        Assert.Equal(6, E.ColBarras(2).L, 9)

        ' Sin nudos seleccionados no se alinea nada
        E = Portico()
        Using C As New CerradorDialogos, F As New FAlinear With {.Estr = E}
            F.Show()
            F.BAceptar.PerformClick()
            Assert.Contains("Seleccione los nudos", C.Todo)
        End Using
        Assert.Equal(5, E.ColNudos(3).X, 9)
    End Sub

    <Fact>
    Public Sub Edicion_RotulasEnLaViga_LaDejanBiapoyada()
        Dim E = Portico()
        Seleccionar(E, 2)
        ' FRotulas works on the bar collection directly and applies to its selected bars.
        Using F As New FRotulas With {.ColecBarras = E.ColBarras}
            F.Show()
            F.ChRotulaInicio.Checked = True
            F.ChRotulaFinal.Checked = True
            F.BAceptar.PerformClick()
        End Using
        ' Both ends checked give the value 3. The unselected column keeps 0.
        Assert.Equal(3, E.ColBarras(2).Rotula)
        Assert.Equal(0, E.ColBarras(1).Rotula)
        Assert.Empty(Calcular(E))
        ' qL²/8 en el centro y nada en los extremos
        Assert.Equal(10 * 25 / 8, Math.Abs(Esfuerzo(E, 1, 5, 2, 2.5)), 6)
        Assert.Equal(0, Esfuerzo(E, 1, 5, 2, 0), 6)
        Assert.Equal(0, Esfuerzo(E, 1, 5, 2, 5), 6)
    End Sub

    <Fact>
    Public Sub Edicion_BorrarNudo_BorraSusBarrasYCargasYRenumera()
        Dim E = Portico()
        ' Removing node 2 must also remove the two bars that meet there and every load that refers
        ' to them.
        E.ColNudos.Remove(2, E)
        Assert.Equal(3, E.ColNudos.Count)
        ' Sólo queda el pilar 4-3, ahora 2-3
        Assert.Equal(1, E.ColBarras.Count)
        ' The remaining bar ran from 4 to 3. Its ends must now read 2 and 3, so the old node 4 now
        ' answers to number 2.
        Assert.Equal(2, E.ColBarras(1).NNeg)
        Assert.Equal(3, E.ColBarras(1).NPos)
        ' The PX load of state 2 was on node 2, and the span load of state 1 was on bar 2. Both
        ' go.
        Assert.Equal(0, E.ColEstados(2).ColCargasNudo.Count)
        Assert.Equal(0, E.ColEstados(1).ColCargasBarra.Count)
    End Sub

    <Fact>
    Public Sub Edicion_IntercambiarNudos_LasBarrasLosSiguen()
        Dim E = Portico()
        ' Swapping exchanges positions and supports. Node 1 now holds (5,0,-3) and is free, while
        ' node 3 is at the origin and fixed.
        Assert.True(E.ColNudos.Swap(E, 1, 3))
        Assert.Equal(5, E.ColNudos(1).X, 9)
        Assert.Equal(-3, E.ColNudos(1).Z, 9)
        Assert.True(E.ColNudos(3).F(1))
        Assert.False(E.ColNudos(1).F(1))
        ' El pilar 1-2 es ahora 2-3 y la viga 2-3 es 1-2
        Assert.Equal(2, E.ColBarras(1).NNeg) : Assert.Equal(3, E.ColBarras(1).NPos)
        Assert.Equal(1, E.ColBarras(2).NNeg) : Assert.Equal(2, E.ColBarras(2).NPos)
        ' The beam still joins the same two points, so its length stays 5.
        Assert.Equal(5, E.ColBarras(2).L, 9)
        ' Swapping a node with itself, or with a number beyond the 4 nodes, is refused and returns
        ' False.
        Assert.False(E.ColNudos.Swap(E, 1, 1))
        Assert.False(E.ColNudos.Swap(E, 1, 9))
    End Sub

#End Region

#Region "Secciones y materiales"

    <Fact>
    Public Sub Secciones_AsignarSeccionALaSeleccion_ElMaterialSaleDeLaSeccion()
        Dim E = Portico()
        Seleccionar(E, 1)
        Using F As New FAsignarMaterialSeccion With {.Estr = E}
            F.Show()
            ' The combo lists the frame's two sections. Index 1 is section 2.
            Assert.Equal(2, F.CoSeccion.Items.Count)
            F.CoSeccion.SelectedIndex = 1
            F.CoMaterial.SelectedIndex = 0
            F.BAceptar.PerformClick()
        End Using
        Assert.Equal(2, E.ColBarras(1).Seccion)
        ' Mate 0 means the bar takes its material from the section. Material(E) resolves it to 1,
        ' the material of section 2.
        Assert.Equal(0, E.ColBarras(1).Mate)
        Assert.Equal(1, E.ColBarras(1).Material(E))
        ' Bar 3 was not selected and keeps section 1.
        Assert.Equal(1, E.ColBarras(3).Seccion)

        ' Sin barras seleccionadas no se asigna nada
        E = Portico()
        Using C As New CerradorDialogos, F As New FAsignarMaterialSeccion With {.Estr = E}
            F.Show()
            F.CoSeccion.SelectedIndex = 1
            F.BAceptar.PerformClick()
            Assert.Contains("Seleccione las barras", C.Todo)
        End Using
        Assert.Equal(1, E.ColBarras(1).Seccion)
    End Sub

#End Region

#Region "Apoyos"

    <Fact>
    Public Sub Apoyos_MuelleVerticalEnUnNudo()
        Dim E = Portico()
        Using F As New FApoyos With {.Estr = E, .NumeroNudo = 4}
            F.Show()
            ' Frees the fixed Z translation of node 4 and replaces it with a spring of 1000.
            F._c_s_3.Checked = False
            F._c_e_3.Checked = True
            F._t_e_3.Text = "1000"
            F.b_ok.PerformClick()
        End Using
        Assert.False(E.ColNudos(4).F(3))
        ' The stiffness is kept both as the typed text (sK) and as its number (K).
        Assert.Equal("1000", E.ColNudos(4).sK(3))
        Assert.Equal(1000, E.ColNudos(4).K(3), 9)
        Assert.True(E.ColNudos(4).F(1))
        ' The other directions are still fixed. GET_TYPE_SUPPORT reports 4 for this mix of fixed
        ' and elastic directions.
        Assert.Equal(4, E.ColNudos(4).GET_TYPE_SUPPORT(E, 1))
    End Sub

#End Region

#Region "Cargas"

    <Fact>
    Public Sub Cargas_PesoPropio_SeSumaALaCargaDelEstado()
        Dim E = Portico()
        ' Generates self-weight for all bars (False means not only the selection) in state 1. One
        ' load per bar is added to the existing beam load.
        Assert.True(E.GenerarAccionesPesoPropio(1, False))
        Assert.Equal(4, E.ColEstados(1).ColCargasBarra.Count)
        ' Densidad 25 por el área de la sección de cada barra
        Assert.Equal(25 * 0.09, E.ColEstados(1).ColCargasBarra(2).V1, 9)
        Assert.Equal(25 * 0.15, E.ColEstados(1).ColCargasBarra(3).V1, 9)
        Assert.Empty(Calcular(E))
        ' 10 kN/m de la viga más el peso de pilares y viga, en el mismo sentido
        Dim Peso = 25 * (0.09 * 3 * 2 + 0.15 * 5)
        Assert.Equal(50 + Peso, Math.Abs(SumaReacciones(E, 3, 1)), 6)
    End Sub

    ''' <summary>
    ''' Con la estructura pasada a t (como en Preferencias) y los materiales aún en kN, el peso propio de
    ''' la viga sale en t/m: 25 kN/m³ / 9,80665 por el área 0,15.
    ''' </summary>
    <Fact>
    Public Sub Cargas_PesoPropio_EnLasUnidadesDeLaEstructura()
        Dim E = Portico()
        ' Only the structure's force unit changes. The material density is still read in kN.
        E.Ud_Fza = "t"
        Assert.True(E.GenerarAccionesPesoPropio(1, False))
        ' 25 / 9.80665 × 0.15 ≈ 0.382 t/m on the beam.
        Assert.Equal(25 / 9.80665 * 0.15, E.ColEstados(1).ColCargasBarra(3).V1, 9)
    End Sub

    <Fact>
    Public Sub Cargas_PesoPropio_SoloEnLaSeleccionYEstadoIncorrecto()
        Dim E = Portico()
        Seleccionar(E, 2)
        ' With True, only the selected beam gets self-weight. State 2 had no bar loads, so this
        ' load is its only one.
        Assert.True(E.GenerarAccionesPesoPropio(2, True))
        Assert.Equal(1, E.ColEstados(2).ColCargasBarra.Count)
        Assert.Equal(2, E.ColEstados(2).ColCargasBarra(1).Barra)
        Using C As New CerradorDialogos
            ' The frame has just two states, so state 3 is rejected with a message and nothing is
            ' generated.
            Assert.False(E.GenerarAccionesPesoPropio(3, False))
            Assert.Contains("Debe indicar el estado", C.Todo)
        End Using
    End Sub

    <Fact>
    Public Sub Cargas_PretensadoParabolico_TramosQuePasanPorLosPuntosDados()
        Dim E = Portico()
        ' The current hypothesis decides which state receives the prestress loads. Here it is
        ' state 2, which has no bar loads, so the count below is exactly the generated segments.
        E.HipotesisActualNumero = 2
        Using P As New FPretensado With {.Estr = E}
            P.Show()
            P.TBarra.Text = "2"
            ' The parabola screen works through the prestress screen it is given (FPreten), whose
            ' bar field names the beam.
            Using F As New FPretensadoParabola With {.Estr = E, .FPreten = P}
                F.Show()
                ' Four heights at x = 0, L/3, 2L/3 and L of the 5 m beam. With 6 segments of 5/6
                ' m, segment ends 2 and 4 fall on L/3 and 2L/3.
                F.TZ0.Text = "0" : F.TZ1.Text = "-0,2" : F.TZ2.Text = "-0,2" : F.TZ3.Text = "0"
                F.TTramos.Text = "6"
                F.TFuerza.Text = "500"
                F.BAceptar.PerformClick()
            End Using
        End Using
        With E.ColEstados(2).ColCargasBarra
            Assert.Equal(6, .Count)
            For k = 1 To 6
                Assert.Equal(CCargaBarra.TiposCarga.Pretensado, .Item(k).Tipo)
                Assert.Equal(500, .Item(k).Fpret)
                ' x1 y x2 (L1, V1) cubren la viga; z1 (L2) de cada tramo es z2 (V2) del anterior
                Assert.Equal(5 * (k - 1) / 6, .Item(k).L1, 9)
                Assert.Equal(5 * k / 6, .Item(k).V1, 9)
                ' Each segment starts at the height where the previous one ended, so the tendon
                ' profile is continuous.
                If k > 1 Then Assert.Equal(.Item(k - 1).V2, .Item(k).L2, 9)
            Next
            Assert.Equal(0, .Item(1).L2, 9)
            Assert.Equal(-0.2, .Item(2).V2, 9)
            Assert.Equal(-0.2, .Item(4).V2, 9)
            Assert.Equal(0, .Item(6).V2, 9)
        End With
    End Sub

    <Fact>
    Public Sub Cargas_EnBarras_RepartidaGlobalEnLaSeleccion()
        Dim E = Portico()
        Seleccionar(E, 1, 3)
        ' FCargasBarras pregunta al abrirse el tipo de carga: repartida (B1)
        Using C As New CerradorDialogos With {.AlAbrir = Function(d)
                                                            ' Answers the load-type question as soon as it opens
                                                            ' by pressing B1, and reports it handled.
                                                            If TypeOf d Is FCargasBarraTipo Then DirectCast(d, FCargasBarraTipo).B1.PerformClick() : Return True
                                                            Return False
                                                        End Function},
              F As New FCargasBarras With {.Estr = E, .Estado = 2}
            F.Show()
            ' The question opens as the screen is shown. The loop pumps messages for up to 30 s
            ' until the handler has seen it, so the fields below are set after it is answered.
            Dim Limite = Now.AddSeconds(30)
            While C.Dialogos.Count = 0 AndAlso Now < Limite
                Application.DoEvents()
            End While
            ' Chosen options: the selected bars, global axes, the first load option, and a value
            ' of 2.
            F.o_selecc.Checked = True
            F.o_global.Checked = True
            F._o_carg_1.Checked = True
            F._t_carga_0.Text = "2"
            F.b_ana_car.PerformClick()
            ' The confirmation message proves the load was accepted, not just typed.
            Assert.Contains("La carga ha sido introducida", C.Todo)
        End Using
        With E.ColEstados(2).ColCargasBarra
            Assert.Equal(2, .Count)
            Assert.Equal(1, .Item(1).Barra) : Assert.Equal(3, .Item(2).Barra)
            Assert.Equal(CCargaBarra.TiposCarga.Uniforme, .Item(1).Tipo)
            ' Eje X global: dirección 7
            Assert.Equal(7, .Item(1).Direccion)
            Assert.Equal(2, .Item(2).V1, 9)
        End With
        ' Los 2 kN/m en X sobre los dos pilares de 3 m los recogen los apoyos
        Assert.Empty(Calcular(E))
        ' State 2 has the 5 kN PX at node 2 plus 2 kN/m × 3 m on each of two columns = 12, all
        ' taken by the supports in X.
        Assert.Equal(5 + 12, Math.Abs(SumaReacciones(E, 1, 2)), 6)
    End Sub

    <Fact>
    Public Sub Cargas_CargaMovil_UnEstadoPorPosicionYSuEnvolvente()
        Dim E = Portico()
        Seleccionar(E, 2)
        Using C As New CerradorDialogos, F As New FCargaMovil With {.Estr = E}
            F.Show()
            ' The load advances in steps of 2.5 m along the 5 m beam, which gives positions 0, 2.5
            ' and 5.
            F.t_y.Text = "2,5"
            F.t_peso.Text = "20"
            F.TNCargas.Text = "1"
            F.t_nom_est.Text = "Tren"
            F.t_nom_envol.Text = "Movil"
            F.B_Ok.PerformClick()
            Assert.Contains("3 estados generados", C.Todo)
        End Using
        ' Posiciones x = 0, 2,5 y 5 de la viga, cada una en un estado nuevo, y su envolvente
        Assert.Equal(5, E.ColEstados.Count)
        For k = 3 To 5
            With E.ColEstados(k).ColCargasBarra
                Assert.Equal(1, .Count)
                Assert.Equal(2, .Item(1).Barra)
                Assert.Equal(CCargaBarra.TiposCarga.Puntual, .Item(1).Tipo)
                ' State 3 holds the load at 0, state 4 at 2.5 and state 5 at 5.
                Assert.Equal(2.5 * (k - 3), .Item(1).L1, 9)
                Assert.Equal(20, .Item(1).V1, 9)
            End With
            Assert.Equal("Tren", E.ColEstados(k).Nombre)
        Next
        Assert.Equal(1, E.ColEnvol.Count)
        Assert.Equal("Movil", E.ColEnvol(1).Nombre)
        ' The envelope has one element per generated state.
        Assert.Equal(3, E.ColEnvol(1).ColEnvolElem.Count)
        Assert.Empty(Calcular(E))
        ' In state 4 the 20 kN sits at midspan. Whatever the split between supports, the vertical
        ' total must be 20.
        Assert.Equal(20, Math.Abs(SumaReacciones(E, 3, 4)), 6)
    End Sub

    <Fact>
    Public Sub Cargas_TiposDeEstado_ArchivoDeBiblioteca()
        Cultura()
        Dim Tipos As New ColTiposEstado
        Tipos.Add("G", "Permanentes", 1.35, 1, 1, ClTipoEstado.TiposEstado.Permanente)
        Tipos.Add("Q", "Uso", 1.5, 0.7, 0.6, ClTipoEstado.TiposEstado.Variable)
        Dim Archivo = Path.Combine(CarpetaTemporal(), "tipos.txt")
        ' The file is written and read back. Codes, names, type and coefficients must survive the
        ' round trip.
        Assert.True(Tipos.GrabarArchivo(Archivo, False))
        Dim Leidos As New ColTiposEstado
        Leidos.LeerArchivo(Archivo)
        Assert.Equal(2, Leidos.Count)
        Assert.Equal("Q", Leidos(2).Codigo)
        Assert.Equal("Uso", Leidos(2).Nombre)
        Assert.Equal(ClTipoEstado.TiposEstado.Variable, Leidos(2).Tipo)
        Assert.Equal(0.7, Leidos(2).Chi1, 9)
        Assert.Equal(1.35, Leidos(1).Chi0, 9)

        ' El punto de un código o de un nombre no es el separador decimal, y la lectura se da por buena
        Tipos.Add("N.1", "Nieve.h1000", 1.5, 0.5, 0.2, ClTipoEstado.TiposEstado.Variable)
        Assert.True(Tipos.GrabarArchivo(Archivo, False))
        Assert.True(Leidos.LeerArchivo(Archivo))
        Assert.Equal("N.1", Leidos(3).Codigo)
        Assert.Equal("Nieve.h1000", Leidos(3).Nombre)
        Assert.Equal(0.5, Leidos(3).Chi1, 9)
    End Sub

    <Fact>
    Public Sub Cargas_CopiarCargasDeUnaBarraAOtra()
        Dim E = Portico()
        ' Copies the loads of bar 2 to bar 1. The return value is the number of loads copied: the
        ' single span load of state 1.
        Assert.Equal(1, E.ColEstados.CopiarCargasBarra(2, 1))
        ' The copy is appended after the original as item 2 of state 1, with the same direction
        ' and value but on bar 1.
        With E.ColEstados(1).ColCargasBarra(2)
            Assert.Equal(1, .Barra)
            Assert.Equal(9, .Direccion)
            Assert.Equal(10, .V1, 9)
        End With
    End Sub

    <Fact>
    Public Sub Cargas_PantallaDeHipotesis_ListaLosEstados()
        Dim E = Portico()
        Using F As New FHipo With {.Estr = E, .z_TipoDefecto = 0}
            F.Show()
            ' One list row per state, with the state name in column 1.
            Assert.Equal(2, F.LV.Items.Count)
            Assert.Equal("Permanente", F.LV.Items(0).SubItems(1).Text)
            Assert.Equal(6, F.CoCargaNudoDir.Items.Count)
        End Using
    End Sub

#End Region

#Region "Pantallas"

    ''' <summary>
    ''' Cada pantalla de modelado se abre sobre el pórtico, como la abre ClEstructura.MostrarX, y se cierra
    ''' sin que muestre ningún error.
    ''' </summary>
    <Fact>
    Public Sub Pantallas_DeModeladoSeAbrenSinErrores()
        Dim E = Portico()
        ' A current hypothesis and a selected bar give the screens that depend on them something
        ' to show.
        E.HipotesisActualNumero = 1
        Seleccionar(E, 2)
        Dim Pantallas As New List(Of Form) From {
            New FNudosBarras With {.Estr = E, .Accion = 0}, New FNudosBarras With {.Estr = E, .Accion = 1},
            New FNudosBarras With {.Estr = E, .Accion = 3},
            New FEjes With {.Estr = E}, New FPlanoTrabajo With {.Estr = E}, New FMalla With {.Estr = E},
            New FGenera With {.Estr = E}, New FFijarSepNudos With {.Estr = E},
            New FGrupos With {.Estr = E, .Accion = 2}, New FApoyos With {.Estr = E, .NumeroNudo = 1},
            New FAsignarMaterialSeccion With {.Estr = E}, New FRotulas With {.ColecBarras = E.ColBarras},
            New FDividirBarras With {.Estr = E}, New FDesplazar With {.Estr = E, .Accion = 1}, New FAlinear With {.Estr = E},
            New FHipo With {.Estr = E, .z_TipoDefecto = 0, .z_Barra = 2}, New FHipo With {.Estr = E, .z_TipoDefecto = 2},
            New FTiposEstados With {.ColTipE = E.ColTiposEstado},
            New FCargasBarras With {.Estr = E, .Estado = 1}, New FCargasBarraTipo With {.TipoCargaEnBarra = 2},
            New FCargaMovil With {.Estr = E}, New FPretensado With {.Estr = E}}
        Using C As New CerradorDialogos
            For Each F In Pantallas
                ' DoEvents lets the load and show handlers run, so errors raised there reach a
                ' message box before the screen closes.
                F.Show()
                Application.DoEvents()
                F.Close()
                F.Dispose()
            Next
            Application.DoEvents()
            ' Sólo FCargasBarras pregunta al abrirse (el tipo de carga); ninguna muestra un error
            Assert.NotEmpty(C.Dialogos)
            ' Every captured box is the load-type question. Any error box would appear with
            ' another prefix and fail here.
            Assert.All(C.Dialogos, Sub(d) Assert.StartsWith("FCargasBarraTipo", d))
        End Using
    End Sub

    ''' <summary>Un parámetro escrito y sin grabar: al cerrar, la pantalla pregunta y, con "Sí", lo graba.</summary>
    <Fact>
    Public Sub Pantallas_NudosBarras_AlCerrarPreguntaPorLosParametrosSinGrabar()
        Dim E = Portico()
        ' Respuesta Yes answers the question that appears on closing.
        Using C As New CerradorDialogos With {.Respuesta = DialogResult.Yes}, F As New FNudosBarras With {.Estr = E, .Accion = 3}
            F.Show()
            F.StrGrParametros.StrGr.Rows.Add("a", "2")
            ' Adding a row from code starts no edit, so the grid's end-of-edit handler is run
            ' directly for column 1 of row 0. This marks the parameters as changed.
            Llamar(F, "StrGrParametros_CellEndEdit", Nothing, New DataGridViewCellEventArgs(1, 0))
            F.Close()
            Assert.Contains("¿Desea grabar los cambios en los parámetros?", C.Todo)
        End Using
        ' After "Yes", the typed row has been saved into the structure's parameters as its only
        ' entry.
        Assert.Equal("a", E.Parametros.Single.Parametro)
        Assert.Equal("2", E.Parametros.Single.Expresion)
    End Sub

#End Region

End Class
