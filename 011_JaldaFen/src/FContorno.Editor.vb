Imports TallaVik.Extensiones

''' <summary>
''' Editor de un contorno: tipo (los 18 botones BT_1 a BT_18 son los TiposContorno 1 a 18),
''' dimensiones D(1) a D(6) en TD0 a TD5, origen, material, signo, vértices por coordenadas,
''' armadura perimetral o por coordenadas, dibujo con el ratón y propiedades del contorno.
''' </summary>
Partial Public Class FContorno

#Region "Carga"
    ''' <summary>
    ''' Starts with _Iniciado False, so most change handlers return at once while the controls are
    ''' filled from the contour. CoMaterial, CoDiametro and ChArmaduraPorCoordenadas do not test the
    ''' flag, so they still write back and relist as their controls are set.
    ''' </summary>
    Private Sub FContorno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _Iniciado = False
            ' With no section, a new contour uses "m" as its length unit; otherwise it takes the
            ' section's UdLon.
            If z_Contorno Is Nothing Then z_Contorno = New ClContorno(If(z_Seccion Is Nothing, "m", z_Seccion.UdLon))
            ' Axis letters and signs get defaults only when empty or zero. A zero sign would turn
            ' every reading in the mouse readout of PContorno_MouseMove into 0, because X is
            ' multiplied by z_SignoX.
            If z_LetraX = "" Then z_LetraX = "U"
            If z_LetraY = "" Then z_LetraY = "V"
            If z_SignoX = 0 Then z_SignoX = 1
            If z_SignoY = 0 Then z_SignoY = 1

            ' Materiales: línea en blanco y "n - Nombre"; el índice del combo es el del material.
            CoMaterial.Items.Clear()
            CoMaterialDescontar.Items.Clear()
            If z_Materiales IsNot Nothing Then
                z_Materiales.RellenaCombo(CoMaterial, True)
                z_Materiales.RellenaCombo(CoMaterialDescontar, True)
                For I As Integer = 1 To z_Materiales.Count
                    ' Matching uses reference identity (Is), so only the very object held by the
                    ' contour selects entry I; an equal but separate material leaves the index
                    ' unset.
                    If z_Materiales(I) Is z_Contorno.Material Then CoMaterial.SelectedIndex = I
                    If z_Materiales(I) Is z_Contorno.MaterialDescontar Then CoMaterialDescontar.SelectedIndex = I
                Next
            End If
            ' When nothing matched, the combo falls back to its first entry rather than staying at
            ' -1.
            If CoMaterial.SelectedIndex < 0 And CoMaterial.Items.Count > 0 Then CoMaterial.SelectedIndex = 0
            If CoMaterialDescontar.SelectedIndex < 0 And CoMaterialDescontar.Items.Count > 0 Then CoMaterialDescontar.SelectedIndex = 0

            CoSigno.Items.Clear()
            CoSigno.Items.AddRange(New Object() {"Según coordenadas", "Macizo (+)", "Hueco (-)"})
            ' The Signo value is used directly as the index, so the three texts must stay in the
            ' order of ClContorno.Signos; CoSigno_SelectedIndexChanged casts the index back the
            ' same way.
            CoSigno.SelectedIndex = CInt(z_Contorno.Signo)
            CoTipoContorno.Items.Clear()
            CoTipoContorno.Items.AddRange(New Object() {"Ejes del contorno (uc, vc)", "Ejes de la sección (U, V)"})
            CoTipoContorno.SelectedIndex = 0
            CoDiametro.Items.Clear()
            CoDiametro.Items.AddRange(New Object() {"6", "8", "10", "12", "16", "20", "25", "32", "40"})
            CoDiametro.Text = Format(z_Contorno.ArmaduraPerimetralDiametro_mm, "")
            TRecubrimiento.Text = Format(z_Contorno.ArmaduraPerimetralRecubrimientoMecanico_cm, "")
            CoTipoCalculo.Items.Clear()
            CoTipoCalculo.Items.AddRange(New Object() {"Compresión", "Tracción", "Flexión positiva", "Flexión negativa", "Sin esfuerzo"})
            ' The five texts are cast to and from ClSeccion.TiposCalculo by index (see
            ' MostrarPropiedades), so their order must follow that enum.
            CoTipoCalculo.SelectedIndex = CInt(ClSeccion.TiposCalculo.SinEsfuerzo)
            CoAccionesTipo.Items.Clear()
            CoAccionesTipo.Items.AddRange(New Object() {"Instantánea", "Permanente", "Permanente sin retracción"})
            CoAccionesTipo.SelectedIndex = CTipoAccion.Instantanea

            TST_ContornoNombre.Text = z_Contorno.Nombre
            ChCentrado.Checked = z_Contorno.CentrarOrigen
            TIncremento_u.Text = Format(z_Contorno.Incremento_u, "")
            TIncremento_v.Text = Format(z_Contorno.Incremento_v, "")
            ' TD(I) shows D(I + 1): the contour's D is read from 1 while the box array starts at
            ' 0.
            Dim TD As TextBox() = CajasD()
            For I As Integer = 0 To 5
                TD(I).Text = Format(z_Contorno.D(I + 1), "")
            Next
            ' ChArmaduraPerimetral_CheckedChanged returns while loading, so the group's Enabled
            ' state is set here by hand.
            ChArmaduraPerimetral.Checked = z_Contorno.HayArmadoPerimetral
            GrArmaduraPerimetral.Enabled = z_Contorno.HayArmadoPerimetral
            ChArmaduraPorCoordenadas.Checked = z_Contorno.HayArmadoPorCoordenadas
            GrArmaduraPorCoordenadas.Visible = z_Contorno.HayArmadoPorCoordenadas
            ' La pestaña de armado solo se muestra si la sección o el contorno la piden.
            If Not z_Contorno.MostrarArmado AndAlso TabControl1.TabPages.Contains(TabArmadura) Then
                ' A TabPage has one parent, so adding it to TabInvisible takes it out of
                ' TabControl1 and hides it.
                TabInvisible.TabPages.Add(TabArmadura)
            End If
            VerEjesContornoMenuItem.Checked = True
            VerEjesSeccionMenuItem.Checked = False

            Dim Tipo As Integer = CInt(z_Contorno.TipoContorno)
            ' The flag is raised before a type button is checked, so BT_CheckedChanged runs in
            ' full and rebuilds the vertices for the stored type.
            _Iniciado = True
            ' A type outside 1 to 18 checks no button and leaves the dimension labels as they are.
            If Tipo >= 1 And Tipo <= 18 Then
                BotonesTipo()(Tipo - 1).Checked = True
                ' Also called directly, because a button that was already checked raises no
                ' CheckedChanged.
                EtiquetasDimensiones()
            End If
            ' The grids, properties and recubrimiento text are filled only now, after _Iniciado is
            ' True, so their own guards let them run.
            ListaVertices()
            ListaArmadoPerimetral()
            ListaArmadoPorCoordenadas()
            ColocaRec()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a new array on each call; its order ties box n to D(n + 1), which _TD_0_TextChanged
    ''' relies on through Array.IndexOf.
    ''' </summary>
    Private Function CajasD() As TextBox()
        Return New TextBox() {TD0, TD1, TD2, TD3, TD4, TD5}
    End Function
    Private Function EtiquetasD() As Label()
        Return New Label() {LD0, LD1, LD2, LD3, LD4, LD5}
    End Function
    ''' <summary>
    ''' Position k in this array is contour type k + 1; BT_CheckedChanged maps back with IndexOf +
    ''' 1.
    ''' </summary>
    Private Function BotonesTipo() As RadioButton()
        Return New RadioButton() {BT_1, BT_2, BT_3, BT_4, BT_5, BT_6, BT_7, BT_8, BT_9, BT_10, BT_11, BT_12, BT_13, BT_14, BT_15, BT_16, BT_17, BT_18}
    End Function
#End Region

#Region "Tipo y dimensiones"
    ''' <summary>
    ''' Nombres de D(1) a D(6) para cada tipo, como los usa ClContorno.AsignarVertices. Las
    ''' dimensiones sin nombre se ocultan. Superior e inferior, como se dibuja: v crece hacia abajo.
    ''' </summary>
    Private Function NombresDimensiones(Tipo As ClContorno.TiposContorno) As String()
        ' Only the length and order of the returned names matter to the form: name n labels box n,
        ' and a type with fewer names shows fewer boxes.
        Select Case Tipo
            Case ClContorno.TiposContorno.I
                Return {"Canto H", "Ancho ala superior", "Espesor ala superior", "Ancho ala inferior", "Espesor ala inferior", "Espesor alma"}
            Case ClContorno.TiposContorno.T
                Return {"Canto H", "Ancho superior", "Canto superior", "Ancho inferior"}
            Case ClContorno.TiposContorno.T_invertida
                Return {"Canto H", "Ancho inferior", "Canto inferior", "Ancho superior"}
            Case ClContorno.TiposContorno.C, ClContorno.TiposContorno.L, ClContorno.TiposContorno.L_invertida
                Return {"Canto H", "Ancho total", "Espesor alas", "Espesor alma"}
            Case ClContorno.TiposContorno.C_doble, ClContorno.TiposContorno.L_doble, ClContorno.TiposContorno.L_invertida_doble
                Return {"Canto H", "Ancho total", "Espesor alas", "Espesor alma", "Separación"}
            Case ClContorno.TiposContorno.U, ClContorno.TiposContorno.n
                Return {"Canto H", "Ancho B", "Altura interior", "Espesor paredes"}
            Case ClContorno.TiposContorno.Cajon
                Return {"Canto H", "Ancho B", "Espesor losas", "Espesor almas"}
            Case ClContorno.TiposContorno.Tuberia
                Return {"Diámetro exterior", "Diámetro interior"}
            Case ClContorno.TiposContorno.Rectangular
                Return {"Canto H", "Ancho B"}
            Case ClContorno.TiposContorno.Circular
                Return {"Diámetro"}
            Case ClContorno.TiposContorno.Redondos
                Return {"Diámetro", "Columnas", "Filas", "Separación horizontal", "Separación vertical"}
            Case ClContorno.TiposContorno.Lamina
                Return {"Espesor", "x inicial", "y inicial", "x final", "y final"}
            Case Else
                ' An empty array hides all six boxes, the centring check and GrVariables.
                Return {}
        End Select
    End Function
    Private Sub EtiquetasDimensiones()
        Dim Nombres As String() = NombresDimensiones(z_Contorno.TipoContorno)
        Dim L As Label() = EtiquetasD()
        Dim T As TextBox() = CajasD()
        ' For example, Rectangular returns two names, so LD0, LD1, TD0 and TD1 show and the other
        ' four pairs are hidden.
        For I As Integer = 0 To 5
            Dim Visible As Boolean = I < Nombres.Length
            L(I).Visible = Visible
            T(I).Visible = Visible
            If Visible Then L(I).Text = Nombres(I)
        Next
        LUd1.Text = z_Contorno._UdLongitud
        ' El origen solo se centra en los tipos con dimensiones.
        ChCentrado.Visible = Nombres.Length > 0
        GrVariables.Visible = Nombres.Length > 0
    End Sub

    Private Sub BT_CheckedChanged(sender As Object, e As EventArgs) Handles BT_1.CheckedChanged, BT_2.CheckedChanged, BT_3.CheckedChanged, BT_4.CheckedChanged,
            BT_5.CheckedChanged, BT_6.CheckedChanged, BT_7.CheckedChanged, BT_8.CheckedChanged, BT_9.CheckedChanged, BT_10.CheckedChanged,
            BT_11.CheckedChanged, BT_12.CheckedChanged, BT_13.CheckedChanged, BT_14.CheckedChanged, BT_15.CheckedChanged, BT_16.CheckedChanged,
            BT_17.CheckedChanged, BT_18.CheckedChanged
        Try
            Dim B As RadioButton = CType(sender, RadioButton)
            ' Checking one button unchecks the previous one, which also fires here; only the
            ' button that became checked goes on.
            If Not B.Checked Or Not _Iniciado Then Exit Sub
            Dim Tipo As ClContorno.TiposContorno = CType(Array.IndexOf(BotonesTipo(), B) + 1, ClContorno.TiposContorno)
            If Tipo = ClContorno.TiposContorno.PorCoordenadas And z_Contorno.TipoContorno <> Tipo Then
                ' Los vértices actuales pasan a ser los del contorno por coordenadas.
                If z_Contorno.Circular Then z_Contorno.ConvertirEnPoligono(16)
            End If
            ' The type is stored first because EtiquetasDimensiones and AsignarVertices both read
            ' TipoContorno.
            z_Contorno.TipoContorno = Tipo
            EtiquetasDimensiones()
            z_Contorno.AsignarVertices()
            If Tipo = ClContorno.TiposContorno.PorCoordenadas Then TabControl1.SelectedTab = TabCoordenadas
            ' Clearing _NoCentrar makes the next Paint pass False to Dibuja; Paint then sets it
            ' back to True. Every handler that reshapes the contour clears it this way.
            _NoCentrar = False
            ListaVertices()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary> Cualquiera de TD0 a TD5: D(n + 1) del contorno </summary>
    Private Sub _TD_0_TextChanged(sender As Object, e As EventArgs) Handles TD0.TextChanged, TD1.TextChanged, TD2.TextChanged, TD3.TextChanged, TD4.TextChanged, TD5.TextChanged
        Try
            ' The sender's place in CajasD picks the dimension, so TD2 writes D(3). Errors from
            ' bad text are swallowed and the old vertices stay.
            If Not _Iniciado Then Exit Sub
            Dim I As Integer = Array.IndexOf(CajasD(), sender)
            If I < 0 Then Exit Sub
            z_Contorno.D(I + 1) = CType(sender, TextBox).Text.A_Double
            _NoCentrar = False
            ListaVertices()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TD0.KeyPress, TD1.KeyPress, TD2.KeyPress, TD3.KeyPress, TD4.KeyPress, TD5.KeyPress,
            TRecubrimiento.KeyPress, CoDiametro.KeyPress
        ' Shared with the recubrimiento box and the diameter combo, so every numeric entry on the
        ' form gets the same key handling.
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub TD_Leave(sender As Object, e As EventArgs) Handles TD0.Leave, TD1.Leave, TD2.Leave, TD3.Leave, TD4.Leave, TD5.Leave
        ' Leaving a dimension box relists the sides, since a new dimension can change the number
        ' of vertices and so the rows of StrGrLados.
        ListaArmadoPerimetral()
    End Sub
    Private Sub TIncremento_TextChanged(sender As Object, e As EventArgs) Handles TIncremento_u.TextChanged, TIncremento_v.TextChanged
        Try
            If Not _Iniciado Then Exit Sub
            ' The sender decides whether the u or the v increment is written.
            If sender Is TIncremento_u Then
                z_Contorno.Incremento_u = TIncremento_u.Text.A_Double
            Else
                z_Contorno.Incremento_v = TIncremento_v.Text.A_Double
            End If
            _NoCentrar = False
            ListaVertices()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CoSigno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSigno.SelectedIndexChanged
        ' Index -1, as while the combo is being filled, is ignored; any other index is cast to
        ' ClContorno.Signos.
        If Not _Iniciado Or CoSigno.SelectedIndex < 0 Then Exit Sub
        z_Contorno.Signo = CType(CoSigno.SelectedIndex, ClContorno.Signos)
        ListaVertices()
    End Sub
    Private Sub TST_ContornoNombre_TextChanged(sender As Object, e As EventArgs) Handles TST_ContornoNombre.TextChanged
        If _Iniciado Then z_Contorno.Nombre = TST_ContornoNombre.Text
    End Sub
    ''' <summary> Sin nombre, un clic propone el texto de las dimensiones (por ejemplo H50B30) </summary>
    Private Sub TST_ContornoNombre_Click(sender As Object, e As EventArgs) Handles TST_ContornoNombre.Click
        ' A name is proposed only for an empty box; typed text is never replaced.
        If TST_ContornoNombre.Text = "" Then TST_ContornoNombre.Text = z_Contorno.TextoDimension(z_Contorno._UdLongitud)
    End Sub
    Private Sub CoMaterialDescontar_Changed(sender As Object, e As EventArgs) Handles CoMaterialDescontar.SelectedIndexChanged
        ' Only this wrapper carries the Handles clause; the method it calls has none.
        CoMaterialDescontar_SelectedIndexChanged(sender, e)
    End Sub
#End Region

#Region "Vértices y propiedades"
    ''' <summary>
    ''' Rellena la rejilla de vértices (en ejes del contorno o de la sección según
    ''' CoTipoContorno), calcula y muestra las propiedades del contorno y lo vuelve a dibujar.
    ''' Solo los contornos por coordenadas se editan en la rejilla.
    ''' </summary>
    Private Function ListaVertices() As Boolean
        Try
            ' _Vaciando blocks reentry. Rows.Clear raises RowsRemoved, and DataGr_RowsRemoved must
            ' not rebuild the vertices from a half-emptied grid.
            If z_Contorno Is Nothing Or _Vaciando Then Return False
            _Vaciando = True
            Dim G As DataGridView = DataGr.StrGr
            ' The four columns are created on the first call only; later calls just retitle and
            ' refill them.
            If G.Columns.Count = 0 Then
                G.Columns.Add("No", "No")
                G.Columns.Add("U", z_LetraX)
                G.Columns.Add("V", z_LetraY)
                G.Columns.Add("R", "Radio / fin")
                G.Columns(0).ReadOnly = True
            End If
            Dim EnSeccion As Boolean = CoTipoContorno.SelectedIndex = 1
            ' Editing needs both a PorCoordenadas contour and contour axes; AsignaVertices tests
            ' the same two conditions before reading the grid back.
            Dim Editable As Boolean = z_Contorno.TipoContorno = ClContorno.TiposContorno.PorCoordenadas And Not EnSeccion
            G.Columns(1).HeaderText = If(EnSeccion, z_LetraX, "u")
            G.Columns(2).HeaderText = If(EnSeccion, z_LetraY, "v")
            G.ReadOnly = Not Editable
            G.AllowUserToAddRows = Editable
            G.AllowUserToDeleteRows = Editable
            ' Each row holds the vertex number, two coordinates in the chosen axes, and the radio.
            G.Rows.Clear()
            For I As Integer = 1 To z_Contorno.ColVertices.Count
                With z_Contorno.ColVertices.Item(I)
                    If EnSeccion Then
                        G.Rows.Add(I, .U, .V, .radio)
                    Else
                        G.Rows.Add(I, .uc, .vc, .radio)
                    End If
                End With
            Next
            ' The flag is lowered before MostrarPropiedades and again in the Catch, so a failed
            ' listing cannot block every later one.
            _Vaciando = False
            MostrarPropiedades()
            PContorno.Invalidate()
            Return True
        Catch ex As Exception
            _Vaciando = False
            MostrarError(ex)
        End Try
    End Function

    ''' <summary> Área, inercias, centro de gravedad, momentos estáticos, ancho y canto </summary>
    Private Sub MostrarPropiedades()
        Try
            Dim Ax, Ay, IX, IY, XG, YG, SX, SY As Double
            Dim Ehom As Double = 0
            ' A nonzero Ehom requires ChReducidas to be visible and checked, and the section and
            ' its material to exist. ChReducidas is visible only while a material is chosen in
            ' CoMaterial.
            If ChReducidas.Visible And ChReducidas.Checked AndAlso z_Seccion IsNot Nothing AndAlso z_Seccion.Material IsNot Nothing Then Ehom = z_Seccion.Material.E_Nmm2
            ' With no selection the calculation type falls back to SinEsfuerzo; otherwise the
            ' index is cast to TiposCalculo.
            Dim Tipo As ClSeccion.TiposCalculo = If(CoTipoCalculo.SelectedIndex < 0, ClSeccion.TiposCalculo.SinEsfuerzo, CType(CoTipoCalculo.SelectedIndex, ClSeccion.TiposCalculo))
            ' The action-type index is clamped to 0, so an empty combo counts as its first entry.
            ' The last flag is True exactly when Ehom is nonzero.
            z_Contorno.CalcularPropiedades(Ehom, Tipo, Math.Max(CoAccionesTipo.SelectedIndex, 0), VerEjesContornoMenuItem.Checked,
                                           Ax, Ay, IX, IY, XG, YG, Ehom <> 0, SX, SY)
            Dim Ud As String = z_Contorno._UdLongitud
            ' Each value gets its own format string from EHE08.DimeFormato, chosen from that
            ' value.
            LContornoAx.Text = Format(Ax, EHE08.DimeFormato(Ax))
            LContornoIx.Text = Format(IX, EHE08.DimeFormato(IX))
            LContornoIy.Text = Format(IY, EHE08.DimeFormato(IY))
            LContornoXg.Text = Format(XG, EHE08.DimeFormato(XG))
            LContornoYg.Text = Format(YG, EHE08.DimeFormato(YG))
            LContornoSu.Text = Format(SX, EHE08.DimeFormato(SX))
            LContornoSv.Text = Format(SY, EHE08.DimeFormato(SY))
            Dim Ancho As Double = z_Contorno.AnchoMax()
            Dim Canto As Double = z_Contorno.CantoMax()
            LAncho.Text = Format(Ancho, EHE08.DimeFormato(Ancho))
            LCanto.Text = Format(Canto, EHE08.DimeFormato(Canto))
            ' Unit powers follow each property: area in units², inertias in units⁴, static moments
            ' in units³, and lengths in plain units.
            LUdA.Text = Ud & "²"
            LUdIug.Text = Ud & "⁴"
            LUdIvg.Text = Ud & "⁴"
            LUdug.Text = Ud
            LUdvg.Text = Ud
            LUdSu.Text = Ud & "³"
            LUdSv.Text = Ud & "³"
            LUdAncho.Text = Ud
            LUdCanto.Text = Ud
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pasa la rejilla a los vértices del contorno por coordenadas: cada fila completa es un
    ''' vértice (u, v, radio; radio 1 cierra un subcontorno).
    ''' </summary>
    Private Sub AsignaVertices()
        ' Nothing is written back unless the grid was editable, so rows shown in section axes or
        ' for a predefined type never replace the vertices.
        If z_Contorno.TipoContorno <> ClContorno.TiposContorno.PorCoordenadas Or CoTipoContorno.SelectedIndex = 1 Then Exit Sub
        Dim G As DataGridView = DataGr.StrGr
        ' The list is cleared and rebuilt from every row except the new-row placeholder, so a
        ' deleted row disappears and the numbering follows row order.
        z_Contorno.ColVertices.Clear()
        For F As Integer = 0 To G.RowCount - 1
            If G.Rows(F).IsNewRow Then Continue For
            Dim u As Double = DataGr.ValorD(1, F)
            Dim v As Double = DataGr.ValorD(2, F)
            Dim r As Double = DataGr.ValorD(3, F)
            z_Contorno.ColVertices.Add(New __Vertice(u, v, r, z_Contorno.sistema))
        Next
        ' AsignarVertices runs after the whole list is rebuilt, never on a partial one.
        z_Contorno.AsignarVertices()
    End Sub
    Private Sub DataGr_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGr.CellEndEdit
        If _Vaciando Then Exit Sub
        ' An edit that ends while ListaVertices is refilling the grid is ignored. Otherwise the
        ' rebuild is queued with BeginInvoke, so it runs after this event returns.
        BeginInvoke(New Action(AddressOf RehacerVertices))
    End Sub
    Private Sub DataGr_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGr.RowsRemoved
        ' Al cerrar la ventana la rejilla se vacía sin ventana que atienda el aviso.
        If _Vaciando Or Not _Iniciado Or Not IsHandleCreated Then Exit Sub
        BeginInvoke(New Action(AddressOf RehacerVertices))
    End Sub
    ''' <summary>
    ''' La rejilla se rehace después de terminar su propio evento (fin de edición o fila quitada),
    ''' no dentro de él, y vuelve a la celda a la que pasó el usuario.
    ''' </summary>
    Private Sub RehacerVertices()
        Dim G As DataGridView = DataGr.StrGr
        ' The current cell is noted before ListaVertices clears and refills the rows.
        Dim Celda As Point = G.CurrentCellAddress
        AsignaVertices()
        _NoCentrar = False
        ListaVertices()
        ' The cell is restored only if its row still exists. For example, if row 4 was current and
        ' the rebuilt grid has 4 rows, no cell is set.
        If Celda.Y >= 0 And Celda.Y < G.RowCount Then G.CurrentCell = G(Celda.X, Celda.Y)
    End Sub
    Private Sub CoTipoContorno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoContorno.SelectedIndexChanged
        If _Iniciado Then ListaVertices()
    End Sub
    Private Sub TSB_CoordenadasInfo_Click(sender As Object, e As EventArgs) Handles TSB_CoordenadasInfo.Click
        MsgBox("Cada fila es un vértice del contorno (u, v) en los ejes del contorno." & vbCrLf &
               "Los vértices se recorren en sentido antihorario; en sentido horario restan (huecos)." & vbCrLf &
               "Radio = 1 en un vértice cierra el subcontorno y el siguiente vértice empieza otro." & vbCrLf &
               "Con el ratón: arrastre un vértice para moverlo, pulse en el punto medio de un lado para dividirlo.", MsgBoxStyle.Information)
    End Sub
#End Region

#Region "Armadura"
    Private Sub CrearColumnas()
        Dim G As DataGridView = StrGr.StrGr
        ' Returns at once when columns exist, so repeated calls from ListaArmadoPorCoordenadas
        ' keep one set of three columns.
        If G.Columns.Count > 0 Then Exit Sub
        G.Columns.Add("As", "As (cm²)")
        G.Columns.Add("uc", "u")
        G.Columns.Add("vc", "v")
    End Sub

    ''' <summary>
    ''' Redondos de la armadura perimetral por lado (número en el vértice inicial del lado); en los
    ''' contornos circulares, uno por círculo.
    ''' </summary>
    Private Function ListaArmadoPerimetral() As Boolean
        Try
            Dim G As DataGridView = StrGrLados.StrGr
            ' Raised during the refill so StrGrLados_CellEndEdit ignores it.
            _Vaciando = True
            If G.Columns.Count = 0 Then
                G.Columns.Add("Lado", "Lado")
                G.Columns.Add("N", "Nº redondos")
                G.Columns(0).ReadOnly = True
                G.AllowUserToAddRows = False
                G.AllowUserToDeleteRows = False
            End If
            G.Rows.Clear()
            Dim N As Integer = z_Contorno.ColVertices.Count
            For I As Integer = 1 To N
                Dim Lado As String = If(z_Contorno.Circular, "Círculo " & I, I & " - " & If(I = N, 1, I + 1))
                ' The count of bars for a side is stored on that side's starting vertex.
                G.Rows.Add(Lado, z_Contorno.ColVertices.Item(I).numeroRedondosArmadoPerimetral)
            Next
            _Vaciando = False
            Return True
        Catch ex As Exception
            _Vaciando = False
            MostrarError(ex)
        End Try
    End Function
    Private Sub StrGrLados_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrLados.CellEndEdit
        Try
            If _Vaciando Then Exit Sub
            ' The smaller of the row count and the vertex count bounds the loop, so a grid and
            ' list that disagree cannot index past either. Row F goes to vertex F + 1.
            For F As Integer = 0 To Math.Min(StrGrLados.StrGr.RowCount, z_Contorno.ColVertices.Count) - 1
                z_Contorno.ColVertices.Item(F + 1).numeroRedondosArmadoPerimetral = StrGrLados.ValorI(1, F)
            Next
            PContorno.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ChArmaduraPerimetral_CheckedChanged(sender As Object, e As EventArgs) Handles ChArmaduraPerimetral.CheckedChanged
        If Not _Iniciado Then Exit Sub
        z_Contorno.HayArmadoPerimetral = ChArmaduraPerimetral.Checked
        GrArmaduraPerimetral.Enabled = ChArmaduraPerimetral.Checked
        ListaArmadoPerimetral()
        PContorno.Invalidate()
    End Sub
    Private Sub TRecubrimiento_TextChanged(sender As Object, e As EventArgs) Handles TRecubrimiento.TextChanged
        If Not _Iniciado Then Exit Sub
        ' Errors are not caught here, so text that A_Double rejects raises from the handler.
        z_Contorno.ArmaduraPerimetralRecubrimientoMecanico_cm = TRecubrimiento.Text.A_Double
        ColocaRec()
    End Sub
    ''' <summary>
    ''' Recubrimiento geométrico (mecánico menos medio diámetro) de la armadura perimetral.
    ''' </summary>
    Private Sub ColocaRec()
        ' Dividing the diameter in mm by 20 gives half of it in cm. For example, 4 cm mechanical
        ' cover with 20 mm bars gives 4 - 1 = 3.0 cm.
        Dim Geometrico As Double = z_Contorno.ArmaduraPerimetralRecubrimientoMecanico_cm - z_Contorno.ArmaduraPerimetralDiametro_mm / 20
        p_rec.Text = "Recubrimiento geométrico = " & Format(Geometrico, "0.0#") & " cm"
        ' A negative result, such as 1 cm with 32 mm bars (1 - 1.6 = -0.6), is shown in red.
        p_rec.ForeColor = If(Geometrico < 0, Color.Red, SystemColors.ControlText)
        PContorno.Invalidate()
    End Sub
#End Region

#Region "Dibujo y ratón"
    Private Sub PContorno_Paint(sender As Object, e As PaintEventArgs) Handles PContorno.Paint
        Try
            ' Nothing is drawn until the contour has vertices.
            If z_Contorno Is Nothing OrElse z_Contorno.ColVertices.Count = 0 Then Exit Sub
            z_Contorno.Dibuja(e.Graphics, VerEjesContornoMenuItem.Checked, True, True, True, True, _Vista, _NoCentrar, TSM_VerNumeroVertice.Checked)
            ' Only the first paint after a change receives False; later repaints pass True.
            _NoCentrar = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PContorno_Resize(sender As Object, e As EventArgs) Handles PContorno.Resize
        _NoCentrar = False
        PContorno.Invalidate()
    End Sub
    ''' <summary> Punto del ratón en los ejes del dibujo </summary>
    Private Sub PuntoRaton(e As MouseEventArgs, ByRef X As Double, ByRef Y As Double)
        ' Pixel positions pass through _Vista, so this works only after a paint has given the form
        ' a _Vista; the mouse handlers check it for Nothing first.
        X = _Vista.Xw2(CSng(e.X))
        Y = _Vista.Zw2(CSng(e.Y))
    End Sub
    Private Sub PContorno_MouseDown(sender As Object, e As MouseEventArgs) Handles PContorno.MouseDown
        Try
            If _Vista Is Nothing Or e.Button <> MouseButtons.Left Then Exit Sub
            ' Only the left button acts, and only on PorCoordenadas contours, since other types
            ' get their vertices from D.
            If z_Contorno.TipoContorno <> ClContorno.TiposContorno.PorCoordenadas Then Exit Sub
            Dim EjesContorno As Boolean = VerEjesContornoMenuItem.Checked
            ' A result above 0 is the hit vertex, which starts a drag.
            _Vertice = z_Contorno.DimeVerticeEnCoordenadas(EjesContorno, e.X, e.Y, _Vista)
            If _Vertice > 0 Then
                _MoviendoVertice = True
            ElseIf EjesContorno Then
                Dim Tramo As Integer = z_Contorno.EstoyEnMitadDeTramo(e.X, e.Y, _Vista, 5, _Xmedio, _Ymedio)
                If Tramo > 0 Then
                    z_Contorno.DividirTramo(Tramo, _Xmedio, _Ymedio)
                    ListaVertices()
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub PContorno_MouseMove(sender As Object, e As MouseEventArgs) Handles PContorno.MouseMove
        Try
            If _Vista Is Nothing Then Exit Sub
            Dim X, Y As Double
            PuntoRaton(e, X, Y)
            ' Coordinates are shown multiplied by the axis sign, so with z_SignoX = -1 a point at
            ' X = 2.5 reads -2.5.
            LInfo.Text = If(VerEjesContornoMenuItem.Checked, "u", z_LetraX) & " = " & Format(X * z_SignoX, "0.###") & "   " &
                         If(VerEjesContornoMenuItem.Checked, "v", z_LetraY) & " = " & Format(Y * z_SignoY, "0.###")
            If _MoviendoVertice And _Vertice > 0 Then
                Dim uc As Double = X, vc As Double = Y
                ' In section axes the mouse point is turned into contour coordinates with Calc_Xc
                ' and Calc_Yc, because vertices are stored in contour axes.
                If Not VerEjesContornoMenuItem.Checked Then
                    uc = z_Contorno.Calc_Xc(X, Y)
                    vc = z_Contorno.Calc_Yc(X, Y)
                End If
                With z_Contorno.ColVertices.Item(_Vertice)
                    ' The vertex keeps its radio, so a vertex that closes a subcontour still
                    ' closes it after the move.
                    .asignarCoordenadas(uc, vc, .radio, z_Contorno.sistema)
                End With
                ' While dragging, only a repaint happens; the grid and properties are refreshed
                ' once, on MouseUp.
                PContorno.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PContorno_MouseUp(sender As Object, e As MouseEventArgs) Handles PContorno.MouseUp
        If _MoviendoVertice Then
            _MoviendoVertice = False
            _Vertice = 0
            ListaVertices()
        End If
    End Sub

    Private Sub VerEjesContornoMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles VerEjesContornoMenuItem.CheckedChanged
        If _Vaciando Then Exit Sub
        ' The two axis menu items mirror each other. _Vaciando stops the second item's handler
        ' from echoing back, and is cleared before ListaVertices, which would otherwise return at
        ' once.
        _Vaciando = True
        VerEjesSeccionMenuItem.Checked = Not VerEjesContornoMenuItem.Checked
        _Vaciando = False
        _NoCentrar = False
        If _Iniciado Then ListaVertices()
    End Sub
    Private Sub VerEjesSeccionMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles VerEjesSeccionMenuItem.CheckedChanged
        If _Vaciando Then Exit Sub
        _Vaciando = True
        VerEjesContornoMenuItem.Checked = Not VerEjesSeccionMenuItem.Checked
        _Vaciando = False
        _NoCentrar = False
        If _Iniciado Then ListaVertices()
    End Sub
    Private Sub CentrarSeccionMenuItem_Click(sender As Object, e As EventArgs) Handles CentrarSeccionMenuItem.Click
        _NoCentrar = False
        PContorno.Invalidate()
    End Sub
    Private Sub TSM_VerNumeroVertice_Click(sender As Object, e As EventArgs) Handles TSM_VerNumeroVertice.Click
        ' The item is toggled here, and the repaint then passes its new state to Dibuja.
        TSM_VerNumeroVertice.Checked = Not TSM_VerNumeroVertice.Checked
        PContorno.Invalidate()
    End Sub
    Private Sub ChContornoVerPropiedades_Click(sender As Object, e As EventArgs) Handles ChContornoVerPropiedades.Click
        ChContornoVerPropiedades.Checked = Not ChContornoVerPropiedades.Checked
        PanelPropiedades.Visible = ChContornoVerPropiedades.Checked
    End Sub
#End Region

#Region "Aceptar / Cancelar"
    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        Try
            ' A contour with no type cannot be accepted, and the form stays open.
            If z_Contorno.TipoContorno = ClContorno.TiposContorno.SinDefinir Then
                MsgBox("Seleccione el tipo de contorno")
                Exit Sub
            End If
            ' A blank name is replaced by the dimension text, as when the name box is clicked
            ' empty.
            If TST_ContornoNombre.Text.Trim = "" Then TST_ContornoNombre.Text = z_Contorno.TextoDimension(z_Contorno._UdLongitud)
            z_Contorno.Nombre = TST_ContornoNombre.Text.Trim
            ' The bar grid is written into the contour before closing, so the values of a cell
            ' still in edit are kept too.
            If z_Contorno.HayArmadoPorCoordenadas Then AsignaArmado()
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        ' Cancel only closes the form; anything the handlers already wrote into z_Contorno stays
        ' there.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
#End Region

End Class
