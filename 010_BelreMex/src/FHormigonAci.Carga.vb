Imports TallaVik

''' <summary>
''' Carga del formulario del hormigón ACI 318-08, relleno de los combos, cálculo de los valores que
''' se muestran (RellenarMaterial) y manejadores de material y ambiente.
''' </summary>
Partial Public Class FHormigonAci

#Region "Carga"
    ''' <summary>
    ''' Se trabaja sobre un clon (_Horm); z_Hormigon solo recibe los cambios al aceptar. Los
    ''' controles se rellenan con los valores de z_Hormigon y sus manejadores los copian al clon.
    ''' </summary>
    Private Sub FHormigonAci_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every control below is filled from the original z_Hormigon, while the handlers write
        ' into the clone _Horm. Any exception in that chain is shown, and the form stays open with
        ' whatever has been filled so far.
        Try
            ' With nothing passed in, a new reinforced-concrete ACI material with an empty Id and
            ' name is created, so the form can still open.
            If z_Hormigon Is Nothing Then z_Hormigon = New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "", "", CMaterial.Normativas.Aci08)
            ' Ensures H below is never Nothing, even for a material built under another code.
            If z_Hormigon.HormigonAci Is Nothing Then z_Hormigon.HormigonAci = New ACI08.Hormigon
            ' The clone must exist before the controls are filled. Their change handlers then find
            ' _Horm set and write each loaded value into it.
            _Horm = z_Hormigon.Clonar
            Dim M As CMaterial = z_Hormigon
            Dim H As ACI08.Hormigon = M.HormigonAci
            RellenarCombos()

            LEUds.Text = M.UdTensiones
            LGUds.Text = M.UdTensiones
            LRoUds.Text = M.UdDensidad
            TId.Text = M.Id
            TNombre.Text = M.Nombre
            LColor.BackColor = M.ColorRelleno
            TMu.Text = Format(M.Mu, "")
            TTerm.Text = Format(M.Term, "")
            ' The G-zero box is ticked only when the stored G is zero, E is not zero and the Id is
            ' not empty. A brand-new material with an empty Id therefore never starts with it
            ' ticked.
            ChGNulo.Checked = (M.G_Nmm2 = 0 And M.E_Nmm2 <> 0 And M.Id <> "")
            ' E se edita a mano solo si no coincide con la fórmula 4700·√f'c.
            ChEManual.Checked = Math.Abs(H.E_Nmm2 - H.Ec_Nmm2) > 0.5
            TE_Nmm2.Enabled = ChEManual.Checked
            CoFc.Text = Format(H.fc_Nmm2, "")
            TE_Nmm2.Text = Format(H.E_Nmm2, "")
            ' G is computed after ChGNulo is set, because the result depends on that flag.
            TG_Nmm2.Text = Format(M.CalcularG_Nmm2(ChGNulo.Checked), "")
            TRo_kgm3.Text = Format(H.Densidad_kg_m3, "")
            TJ1.Text = Format(H.J1, "")
            TJ2.Text = Format(H.J2, "")
            CoFciMin.Text = Format(H.fci_Min_Nmm2, "")
            CoFciMax.Text = Format(H.fci_Max_Nmm2, "")
            TEi_Nmm2.Text = Format(H.Ei_Nmm2, "")

            ' Each enum value is used directly as a list position, so these three lists must keep
            ' the order given in RellenarCombos. Setting the category index runs
            ' CoAmbiente_SelectedIndexChanged, which rebuilds CoAmbEspe before the specific class
            ' is chosen.
            CoIndicativo.SelectedIndex = CInt(H.IndicativoHormigon)
            CoConsistencia.SelectedIndex = CInt(H.Consistencia)
            CoAmbiente.SelectedIndex = CInt(H.AmbClaseGeneral)
            ' The specific class is stored as one enum value across all categories, so each
            ' category's offset is subtracted to get a position in its own list. For example, a
            ' value of 6 under S_Sulfate gives 6 − 4 = 2, the item after "S0".
            Dim Esp As Integer = CInt(H.AmbClaseEspecifica)
            Select Case H.AmbClaseGeneral
                Case ACI08.Hormigon.TiposAmbiente.S_Sulfate : Esp -= 4
                Case ACI08.Hormigon.TiposAmbiente.P_Permeability : Esp -= 8
                Case ACI08.Hormigon.TiposAmbiente.C_Corrosion : Esp -= 10
            End Select
            ' A result outside the list leaves the selection the category handler set.
            If Esp >= 0 And Esp < CoAmbEspe.Items.Count Then CoAmbEspe.SelectedIndex = Esp
            TArido.Text = Format(H.TMArido, "")
            ChHormigonadoVertical.Checked = H.HormigonadoVertical
            OTipoRecPref.Checked = H.EsPrefabricado
            ' Both radio buttons are set explicitly, so the clone's EsPrefabricado is written
            ' through OTipoRec_CheckedChanged either way.
            OTipoRecGeneral.Checked = Not H.EsPrefabricado

            ChFijarRecubrimientoManualmente.Checked = H.FijarRecubrimientoManualmente
            TRec_0.Enabled = H.FijarRecubrimientoManualmente
            ' The cover text is written even when the box is disabled. RellenarMaterial then
            ' replaces it with the computed minimum unless cover is fixed manually.
            TRec_0.Text = Format(H.RecMinimo_mm, "")
            TRI.Text = H.FormulaRI
            TRL.Text = H.FormulaRL
            TSH.Text = H.FormulaSH
            TSV.Text = H.FormulaSV
            ChRI.Checked = H.FijarRI
            ChRL.Checked = H.FijarRL
            ChSH.Checked = H.FijarSH
            ChSV.Checked = H.FijarSV
            ' Visibility is set here as well, because CheckedChanged does not fire when a checkbox
            ' already holds the loaded value.
            TRI.Visible = H.FijarRI : LRI.Visible = H.FijarRI
            TRL.Visible = H.FijarRL : LRL.Visible = H.FijarRL
            TSH.Visible = H.FijarSH : LSH.Visible = H.FijarSH
            TSV.Visible = H.FijarSV : LSV.Visible = H.FijarSV

            ' Any diagram other than parabola-rectangle is shown as rectangular.
            If H.Diagrama = ACI08.Hormigon.Diagramas.ACI08_ParabolaRectangulo Then
                RaDiagramaACI08Parabola.Checked = True
            Else
                RaDiagramaACI08Rectangular.Checked = True
            End If

            If M.AceroPasivo IsNot Nothing Then
                CoFyk.Text = Format(M.AceroPasivo.fyk_Nmm2, "")
                t_Es_Nmm2.Text = Format(M.AceroPasivo.Es_Nmm2, "")
                ' The material keeps the strain as a fraction and the box shows a percentage. For
                ' example, 0.01 → 1.
                Temax.Text = Format(M.AceroPasivo.EpsMax * 100, "")
                If M.AceroPasivo.Diagrama = EHE08.Acero.Diagramas.RigidoPlastico Then
                    RaDiagramaAceroRigidoPlastico.Checked = True
                Else
                    RaDiagramaAceroElastoplastico.Checked = True
                End If
            Else
                ' Without rebar steel, its groups are disabled and the steel boxes keep their
                ' initial text.
                GrAceroPasivo.Enabled = False
                GrDiagramaAcero.Enabled = False
            End If
            If M.AceroActivo IsNot Nothing Then
                CoFpy.Text = Format(M.AceroActivo.fyk_Nmm2, "")
            Else
                GrAceroActivo.Enabled = False
            End If
            ' Runs once more after every field is loaded, so the derived labels reflect the
            ' complete state.
            RellenarMaterial()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' El orden de indicativo, consistencia y ambiente es el de sus enumeraciones en
    ''' ACI08.Hormigon; las clases específicas dependen de la categoría (CoAmbiente).
    ''' </summary>
    Private Sub RellenarCombos()
        CoFc.Items.Clear()
        CoFc.Items.AddRange(New Object() {"17", "21", "25", "28", "30", "35", "40", "45", "50", "55", "60"})
        CoFciMin.Items.Clear()
        CoFciMin.Items.AddRange(New Object() {"17", "21", "25", "28", "30", "35"})
        CoFciMax.Items.Clear()
        CoFciMax.Items.AddRange(New Object() {"25", "28", "30", "35", "40", "45"})
        CoFyk.Items.Clear()
        CoFyk.Items.AddRange(New Object() {"280", "420", "520"})
        CoFpy.Items.Clear()
        CoFpy.Items.AddRange(New Object() {"1580", "1674"})
        CoIndicativo.Items.Clear()
        CoIndicativo.Items.AddRange(New Object() {"Plain concrete", "Reinforced concrete", "Prestressed concrete"})
        CoConsistencia.Items.Clear()
        CoConsistencia.Items.AddRange(New Object() {"Dry", "Plastic", "Soft", "Fluid"})
        CoAmbiente.Items.Clear()
        CoAmbiente.Items.AddRange(New Object() {"-", "F - Freezing and thawing", "S - Sulfate", "P - Requiring low permeability",
                                                "C - Corrosion protection of reinforcement"})
    End Sub
#End Region

#Region "RellenarMaterial"
    ''' <summary>
    ''' Vuelve a calcular y mostrar los valores derivados del clon: designación, módulo (si no
    ''' es manual), resistencias, deformaciones, β1 y recubrimiento. Avisa si f'c es menor que la
    ''' mínima de la exposición.
    ''' </summary>
    Private Function RellenarMaterial() As Boolean
        Try
            ' Returns False when there is nothing to compute. No caller shown here uses the
            ' result.
            If _Horm Is Nothing OrElse _Horm.HormigonAci Is Nothing Then Return False
            Dim H As ACI08.Hormigon = _Horm.HormigonAci
            Dim FcMinimo As Double
            ' FcMinimo starts at 0 and goes to DimeDenominacion. The check below compares against
            ' whatever value it holds afterwards, so at 0 no warning can appear.
            LHormigon.Text = H.DimeDenominacion(FcMinimo)
            LClaseGeneral.Text = H.AmbClaseGeneralDescripcion
            ' For example, with f'c 25 and a minimum of 28, the message shows 28 N/mm² and the
            ' strength combo turns red.
            If H.fc_Nmm2 < FcMinimo Then
                LMensa.Text = "Minimum f'c for this exposure: " & Format(FcMinimo, "0") & " N/mm²"
                CoFc.ForeColor = Color.Red
            Else
                LMensa.Text = ""
                CoFc.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
            End If
            ' The text is written only when it differs from the two-decimal formula value, so an
            ' unchanged value raises no TextChanged. A manual E is never overwritten.
            If Not ChEManual.Checked And TE_Nmm2.Text <> Format(H.Ec_Nmm2, "0.00") Then TE_Nmm2.Text = Format(H.Ec_Nmm2, "0.00")
            LFormulaC.Text = "Ec = 4700·√f'c"
            LEc.Text = Format(H.Ec_Nmm2, "0")
            LFctm.Text = Format(H.fctm, "0.00")
            LFctk.Text = Format(H.fctk, "0.00")
            ' Strains are shown multiplied by 1000. For example, 0.003 → 3.000.
            LEpsilonco.Text = Format(H.eco * 1000, "0.000")
            LEpsiloncu.Text = Format(H.ecu * 1000, "0.000")
            LBeta1.Text = Format(H.Beta1_DiagramaRectangular, "0.000")
            TDensidad.Text = Format(H.Densidad_kN_m3, "0.00")
            ' With manual cover, the user's text is left untouched.
            If Not H.FijarRecubrimientoManualmente Then TRec_0.Text = Format(H.RecMinimo_mm, "")
            ' Without steel, these labels keep whatever text they already had.
            If _Horm.AceroPasivo IsNot Nothing Then
                LAcero.Text = "fy = " & Format(_Horm.AceroPasivo.fyk_Nmm2, "0") & " N/mm²"
                l_ey.Text = Format(_Horm.AceroPasivo.ey * 1000, "0.000")
            End If
            If _Horm.AceroActivo IsNot Nothing Then LAceroActivo.Text = "fpy = " & Format(_Horm.AceroActivo.fyk_Nmm2, "0") & " N/mm²"
            Return True
        Catch ex As Exception
            ' After an error, the function returns its default of False.
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Eventos de los datos"
    Private Sub CoFc_Enter(sender As Object, e As EventArgs) Handles CoFc.Enter
        CoFc.SelectAll()
    End Sub
    Private Sub CoFc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CoFc.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub CoFc_KeyDown(sender As Object, e As KeyEventArgs) Handles CoFc.KeyDown
        ' Enter acts like Tab and moves focus to the next control.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub CoIndicativo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoIndicativo.SelectedIndexChanged
        ' SelectedIndex is −1 after the list is cleared or when nothing is selected. That case is
        ' skipped so no invalid enum value is stored.
        If _Horm Is Nothing Or CoIndicativo.SelectedIndex < 0 Then Exit Sub
        _Horm.HormigonAci.IndicativoHormigon = CType(CoIndicativo.SelectedIndex, ACI08.Hormigon.TiposIndicativo)
        RellenarMaterial()
    End Sub
    Private Sub CoConsistencia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoConsistencia.SelectedIndexChanged
        If _Horm Is Nothing Or CoConsistencia.SelectedIndex < 0 Then Exit Sub
        _Horm.HormigonAci.Consistencia = CType(CoConsistencia.SelectedIndex, ACI08.Hormigon.TiposConsistencia)
        RellenarMaterial()
    End Sub
    ''' <summary>
    ''' Fija la categoría de exposición y rellena las clases específicas de esa categoría; el
    ''' índice 0 de ambas listas es "sin definir", como espera CoAmbEspe_SelectedIndexChanged.
    ''' </summary>
    Private Sub CoAmbiente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoAmbiente.SelectedIndexChanged
        If _Horm Is Nothing Or CoAmbiente.SelectedIndex < 0 Then Exit Sub
        _Horm.HormigonAci.AmbClaseGeneral = CType(CoAmbiente.SelectedIndex, ACI08.Hormigon.TiposAmbiente)
        ' Rebuilding the list drops the previous specific class, and "-" is always item 0.
        CoAmbEspe.Items.Clear()
        CoAmbEspe.Items.Add("-")
        ' Index 0 ("-") adds no classes, so only "-" remains.
        Select Case CoAmbiente.SelectedIndex
            Case 1 : CoAmbEspe.Items.AddRange(New Object() {"F0", "F1", "F2", "F3"})
            Case 2 : CoAmbEspe.Items.AddRange(New Object() {"S0", "S1", "S2", "S3"})
            Case 3 : CoAmbEspe.Items.AddRange(New Object() {"P0", "P1"})
            Case 4 : CoAmbEspe.Items.AddRange(New Object() {"C0", "C1", "C2"})
        End Select
        ' Resets the specific class to undefined whenever the category changes.
        CoAmbEspe.SelectedIndex = 0
        RellenarMaterial()
    End Sub
    ''' <summary>
    ''' Switching between the two buttons raises this handler twice. Both runs read OTipoRecPref, so
    ''' the stored flag ends up the same.
    ''' </summary>
    Private Sub OTipoRec_CheckedChanged(sender As Object, e As EventArgs) Handles OTipoRecPref.CheckedChanged, OTipoRecGeneral.CheckedChanged
        If _Horm Is Nothing Then Exit Sub
        _Horm.HormigonAci.EsPrefabricado = OTipoRecPref.Checked
        RellenarMaterial()
    End Sub
#End Region

End Class
