Imports TallaVik

''' <summary>
''' Carga del formulario del hormigón EHE-08, relleno de los combos, cálculo de los valores que se
''' muestran (RellenarMaterial) y manejadores de los datos de material, ambiente y control.
''' </summary>
Partial Public Class FHormigon

#Region "Carga"
    ''' <summary>
    ''' Se trabaja sobre un clon (_Hormigon); z_Hormigon solo recibe los cambios al aceptar. Los
    ''' controles se rellenan con los valores de z_Hormigon y sus manejadores los copian al clon.
    ''' </summary>
    Private Sub FHormigon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' A missing material becomes a blank reinforced concrete material under EHE-08. A
            ' missing concrete object is created before cloning, so the original always has one to
            ' read.
            If z_Hormigon Is Nothing Then z_Hormigon = New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "", "", CMaterial.Normativas.Ehe08)
            If z_Hormigon.Hormigon Is Nothing Then z_Hormigon.Hormigon = New EHE08.Hormigon
            ' Set before the controls are filled so that RellenarMaterial returns early. The data
            ' handlers do not test this flag and still copy each filled value into the clone,
            ' which is why the clone is taken before any control is set.
            _Cargando = True
            _Hormigon = z_Hormigon.Clonar
            ' Controls are read from the original, not from the clone the handlers are writing
            ' into meanwhile.
            Dim M As CMaterial = z_Hormigon
            Dim H As EHE08.Hormigon = M.Hormigon
            ' The lists must be filled before the SelectedIndex assignments below, which would
            ' fail on empty combos.
            RellenarCombos()

            LEUds.Text = M.UdTensiones
            LGUds.Text = M.UdTensiones
            LRoUds.Text = M.UdDensidad
            TId.Text = M.Id
            TNombre.Text = M.Nombre
            LColor.BackColor = M.ColorRelleno
            TMu.Text = Format(M.Mu, "")
            TTerm.Text = Format(M.Term, "")
            ' Ticked only for a material that already has an ID and a non-zero E but stores G as
            ' zero; a new material with an empty ID leaves it clear.
            ChGNulo.Checked = (M.G_Nmm2 = 0 And M.E_Nmm2 <> 0 And M.Id <> "")
            TE_Nmm2.Text = Format(M.E_Nmm2, "")
            ' The G shown comes from CalcularG_Nmm2 with the box state as argument, not from the
            ' stored G_Nmm2.
            TG_Nmm2.Text = Format(M.CalcularG_Nmm2(ChGNulo.Checked), "")
            TRo_kgm3.Text = Format(M.Ro_kgm3, "")
            TJ1.Text = Format(H.J1, "")
            TJ2.Text = Format(H.J2, "")

            t_fck.Text = Format(H.fck_Nmm2, "")
            t_Gc.Text = Format(H.GammaC_Persistente, "")
            T_GcAccidental.Text = Format(H.GammaC_Accidental, "")
            TAlfacc.Text = Format(H.Alfacc, "")
            TAlfact.Text = Format(H.Alfact, "")
            ' The enum value is used directly as the list index, which relies on RellenarCombos
            ' listing the items in enum order.
            CoIndicativo.SelectedIndex = CInt(H.IndicativoHormigon)
            CoConsistencia.SelectedIndex = CInt(H.Consistencia)
            CoAmbiente.SelectedIndex = CInt(H.AmbClaseGeneral)
            CoAmbEspe.SelectedIndex = CInt(H.AmbClaseEspecifica)
            TArido.Text = Format(H.TMArido, "")
            ChHormigonadoVertical.Checked = H.HormigonadoVertical
            OControlEjecucionIntenso.Checked = (H.ControlEjecucion = EHE08.Hormigon.TiposControlEjecucion.Intenso)
            OControlEjecucionNormal.Checked = Not OControlEjecucionIntenso.Checked
            LIntenso.Visible = OControlEjecucionIntenso.Checked
            OTipoRecPref.Checked = H.EsPrefabricado
            OTipoRecGeneral.Checked = Not H.EsPrefabricado

            ' The first matching case wins: 8 years gives index 0, 20 gives 1, 30 or 50 give 3,
            ' and 100 or more gives 4.
            Select Case H.VidaUtil
                Case Is <= 10 : CoVidaUtil.SelectedIndex = 0
                Case Is <= 25 : CoVidaUtil.SelectedIndex = 1
                Case Is < 100 : CoVidaUtil.SelectedIndex = 3
                Case Else : CoVidaUtil.SelectedIndex = 4
            End Select
            TVidaUtil.Text = H.VidaUtil.ToString

            ' The cover boxes are editable only when the cover is fixed by hand; otherwise
            ' RellenarMaterial overwrites them with computed values.
            ChFijarRecubrimientoManualmente.Checked = H.FijarRecubrimientoManualmente
            TRec_0.Enabled = H.FijarRecubrimientoManualmente
            TRec_1.Enabled = H.FijarRecubrimientoManualmente
            TRec_0.Text = Format(H.RecMinimo_mm, "")
            TRec_1.Text = Format(H.RecMargen_mm, "")
            TRI.Text = H.FormulaRI
            TRL.Text = H.FormulaRL
            TSH.Text = H.FormulaSH
            TSV.Text = H.FormulaSV
            ChRI.Checked = H.FijarRI
            ChRL.Checked = H.FijarRL
            ChSH.Checked = H.FijarSH
            ChSV.Checked = H.FijarSV
            ' Each formula box and its label are visible only when the matching Fijar flag is set.
            TRI.Visible = H.FijarRI : LRI.Visible = H.FijarRI
            TRL.Visible = H.FijarRL : LRL.Visible = H.FijarRL
            TSH.Visible = H.FijarSH : LSH.Visible = H.FijarSH
            TSV.Visible = H.FijarSV : LSV.Visible = H.FijarSV

            ' Any diagram value other than the three listed selects the EHE-08 parabola-rectangle
            ' option.
            Select Case H.Diagrama
                Case EHE08.Hormigon.Diagramas.EHE08_Rectangular : RaDiagramaEHE08Rectangular.Checked = True
                Case EHE08.Hormigon.Diagramas.EHE98_Rectangular : RaDiagramaEHE98Rectangular.Checked = True
                Case EHE08.Hormigon.Diagramas.EHE98_ParabolaRectangulo : RaDiagramaEHE98Parabola.Checked = True
                Case Else : RaDiagramaEHE08Parabola.Checked = True
            End Select

            ' El hormigón en masa no tiene acero pasivo: sus datos no se editan.
            If M.AceroPasivo IsNot Nothing Then
                CoFyk.Text = Format(M.AceroPasivo.fyk_Nmm2, "")
                T_Gs.Text = Format(M.AceroPasivo.GammaS_Persistente, "")
                T_GsAccidental.Text = Format(M.AceroPasivo.GammaS_Accidental, "")
                t_Es_Nmm2.Text = Format(M.AceroPasivo.Es_Nmm2, "")
                ' Shown in percent, as in the steel editor: an EpsMax of 0.01 displays as 1.
                Temax.Text = Format(M.AceroPasivo.EpsMax * 100, "")
                If M.AceroPasivo.Diagrama = EHE08.Acero.Diagramas.RigidoPlastico Then
                    RaDiagramaAceroRigidoPlastico.Checked = True
                Else
                    RaDiagramaAceroElastoplastico.Checked = True
                End If
            Else
                ' Without passive steel, both steel groups are disabled, so those values cannot be
                ' edited.
                GrAceroPasivo.Enabled = False
                GrDiagramaAcero.Enabled = False
            End If
            _Cargando = False
            ' First full computation once loading ends, filling every derived label from the
            ' clone.
            RellenarMaterial()
        Catch ex As Exception
            ' Cleared on failure so that later edits are not all ignored.
            _Cargando = False
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' El orden de cada lista es el de su enumeración en EHE08.Hormigon, así que el índice es el
    ''' valor. Vida útil según EHE08 tabla 5: 10, 25, 50, 50 y 100 años.
    ''' </summary>
    Private Sub RellenarCombos()
        ' Clearing first keeps repeated calls from duplicating entries. Clear also leaves
        ' SelectedIndex at -1, which the combo handlers skip.
        t_fck.Items.Clear()
        t_fck.Items.AddRange(New Object() {"20", "25", "30", "35", "40", "45", "50", "55", "60", "70", "80", "90", "100"})
        CoIndicativo.Items.Clear()
        CoIndicativo.Items.AddRange(New Object() {"HM - Hormigón en masa", "HA - Hormigón armado", "HP - Hormigón pretensado"})
        CoConsistencia.Items.Clear()
        CoConsistencia.Items.AddRange(New Object() {"S - Seca", "P - Plástica", "B - Blanda", "F - Fluida", "L - Líquida"})
        CoAmbiente.Items.Clear()
        CoAmbiente.Items.AddRange(New Object() {"I - No agresiva", "IIa - Normal, humedad alta", "IIb - Normal, humedad media",
                                                "IIIa - Marina aérea", "IIIb - Marina sumergida", "IIIc - Marina en zona de mareas",
                                                "IV - Con cloruros de origen no marino"})
        CoAmbEspe.Items.Clear()
        CoAmbEspe.Items.AddRange(New Object() {"Ninguna", "Qa - Química débil", "Qb - Química media", "Qc - Química fuerte",
                                               "Qd - Química muy fuerte", "H - Heladas sin sales fundentes", "F - Heladas con sales fundentes",
                                               "E - Erosión", "Marina"})
        CoVidaUtil.Items.Clear()
        CoVidaUtil.Items.AddRange(New Object() {"Estructuras de carácter temporal (3 a 10 años)", "Elementos reemplazables (10 a 25 años)",
                                                "Edificios agrícolas o industriales (15 a 50 años)", "Edificios de viviendas u oficinas (50 años)",
                                                "Edificios de especial importancia y puentes (100 años)"})
        CoFyk.Items.Clear()
        CoFyk.Items.AddRange(New Object() {"400", "500"})
    End Sub
#End Region

#Region "RellenarMaterial"
    ''' <summary>
    ''' Vuelve a calcular y mostrar los valores derivados del hormigón y del acero pasivo del
    ''' clon: denominación, resistencias de cálculo, módulos, deformaciones, diagrama rectangular y
    ''' recubrimientos. Avisa si fck es menor que la mínima del ambiente.
    ''' </summary>
    Private Function RellenarMaterial() As Boolean
        Try
            ' Returns False while loading or when the clone or its concrete object is missing. If
            ' an exception occurs, it is shown and the result is also False.
            If _Cargando Then Return False
            If _Hormigon Is Nothing OrElse _Hormigon.Hormigon Is Nothing Then Return False
            Dim H As EHE08.Hormigon = _Hormigon.Hormigon
            Dim Pers As EHE08.TiposSituacion = EHE08.TiposSituacion.Persistente
            Dim Acc As EHE08.TiposSituacion = EHE08.TiposSituacion.Accidental
            ' Starts at 0 and is handed to DimeDenominacion; fck is then checked against whatever
            ' value it holds, so while it stays 0 no warning appears for a non-negative fck.
            Dim FckMinimo As Double
            LHormigon.Text = H.DimeDenominacion(FckMinimo)
            ' The specific class is appended with " + " only when its text is not empty.
            LClaseGeneral.Text = H.AmbClaseGeneralTexto & If(H.AmbClaseEspecificaTexto <> "", " + " & H.AmbClaseEspecificaTexto, "")
            ' Below the minimum, the message is shown and fck turns red. Otherwise both are reset,
            ' so a corrected value clears the warning.
            If H.fck_Nmm2 < FckMinimo Then
                LMensa.Text = "La resistencia mínima para este tipo de hormigón y ambiente es " & Format(FckMinimo, "0") & " N/mm²"
                t_fck.ForeColor = Color.Red
            Else
                LMensa.Text = ""
                t_fck.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
            End If
            ' Each design strength is computed twice, once for the persistent situation and once
            ' for the accidental one.
            l_fcd.Text = Format(H.fcd_Nmm2(Pers), "0.00")
            L_fcdAccidental.Text = Format(H.fcd_Nmm2(Acc), "0.00")
            LFcm.Text = Format(H.fcm, "0.00")
            LFctm.Text = Format(H.fctm, "0.00")
            LFctk.Text = Format(H.fctk, "0.00")
            LFctd.Text = Format(H.fctd(Pers), "0.00")
            LFctdAccidental.Text = Format(H.fctd(Acc), "0.00")
            LEcm.Text = Format(H.Ecm_Nmm2, "0")
            LEc.Text = Format(H.Ec_Nmm2, "0")
            ' Strains are shown per mil: 0.002 displays as 2.000.
            LEpsilonco.Text = Format(H.eco * 1000, "0.000")
            LEpsiloncu.Text = Format(H.ecu * 1000, "0.000")
            LLambda.Text = Format(H.Lambda_DiagramaRectangular, "0.000")
            LMu.Text = Format(H.Eta_DiagramaRectangular, "0.000")
            TDensidad.Text = Format(H.Densidad_kN_m3, "0.00")
            ' With the cover fixed by hand, the boxes keep what the user typed; otherwise they
            ' show the computed minimum and margin.
            If Not H.FijarRecubrimientoManualmente Then
                TRec_0.Text = Format(H.RecMinimo_mm, "")
                TRec_1.Text = Format(H.RecMargen_mm, "")
            End If
            LRecNominal.Text = Format(H.RecNominal_mm, "")
            ' Mass concrete has no passive steel, so the steel labels are left as they were.
            If _Hormigon.AceroPasivo IsNot Nothing Then
                With _Hormigon.AceroPasivo
                    LAcero.Text = .Denominacion
                    l_fyd.Text = Format(.fyd_Nmm2(Pers), "0.00")
                    l_fydAccidental.Text = Format(.fyd_Nmm2(Acc), "0.00")
                    l_ey.Text = Format(.ey(Pers) * 1000, "0.000")
                    l_eyAccidental.Text = Format(.ey(Acc) * 1000, "0.000")
                End With
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Eventos de los datos"
    Private Sub t_fck_TextChanged(sender As Object, e As EventArgs) Handles t_fck.TextChanged
        Try
            ' Unlike RellenarMaterial, this handler does not test _Cargando, so during load it
            ' already writes fck into the clone.
            If _Hormigon Is Nothing Then Exit Sub
            Dim fck As Double = t_fck.Text.A_Double
            ' fck se guarda en el hormigón y como resistencia a compresión del material.
            _Hormigon.Hormigon.fck_Nmm2 = fck
            _Hormigon.FC_Nmm2 = fck
            RellenarMaterial()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub t_fck_Enter(sender As Object, e As EventArgs) Handles t_fck.Enter
        ' Selecting the whole text on entry lets typing replace the old value at once.
        t_fck.SelectAll()
    End Sub
    Private Sub t_fck_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_fck.KeyPress, t_Gc.KeyPress, TArido.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_fck_KeyDown(sender As Object, e As KeyEventArgs) Handles t_fck.KeyDown, t_Gc.KeyDown, TArido.KeyDown
        KeyDown_TabConEnter(e)
    End Sub
    Private Sub t_Gc_Enter(sender As Object, e As EventArgs) Handles t_Gc.Enter
        t_Gc.SelectAll()
    End Sub
    Private Sub TArido_Enter(sender As Object, e As EventArgs) Handles TArido.Enter
        TArido.SelectAll()
    End Sub
    Private Sub TArido_TextChanged(sender As Object, e As EventArgs) Handles TArido.TextChanged
        If _Hormigon Is Nothing Then Exit Sub
        ' Same pattern as fck: the clone is updated even during load, and RellenarMaterial decides
        ' whether the labels refresh.
        _Hormigon.Hormigon.TMArido = TArido.Text.A_Double
        RellenarMaterial()
    End Sub

    Private Sub CoIndicativo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoIndicativo.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example right after RellenarCombos
        ' clears the list. Casting it would give a value outside the enumeration, so the handler
        ' exits.
        If _Hormigon Is Nothing Or CoIndicativo.SelectedIndex < 0 Then Exit Sub
        _Hormigon.Hormigon.IndicativoHormigon = CType(CoIndicativo.SelectedIndex, EHE08.Hormigon.TiposIndicativo)
        RellenarMaterial()
    End Sub
    Private Sub CoConsistencia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoConsistencia.SelectedIndexChanged
        If _Hormigon Is Nothing Or CoConsistencia.SelectedIndex < 0 Then Exit Sub
        _Hormigon.Hormigon.Consistencia = CType(CoConsistencia.SelectedIndex, EHE08.Hormigon.TiposConsistencia)
        RellenarMaterial()
    End Sub
    Private Sub CoAmbiente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoAmbiente.SelectedIndexChanged
        If _Hormigon Is Nothing Or CoAmbiente.SelectedIndex < 0 Then Exit Sub
        _Hormigon.Hormigon.AmbClaseGeneral = CType(CoAmbiente.SelectedIndex, EHE08.Hormigon.TiposAmbiente)
        RellenarMaterial()
    End Sub
    Private Sub CoAmbEspe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoAmbEspe.SelectedIndexChanged
        If _Hormigon Is Nothing Or CoAmbEspe.SelectedIndex < 0 Then Exit Sub
        _Hormigon.Hormigon.AmbClaseEspecifica = CType(CoAmbEspe.SelectedIndex, EHE08.Hormigon.TiposAmbEspecificos)
        RellenarMaterial()
    End Sub

    Private Sub ChHormigonadoVertical_CheckedChanged(sender As Object, e As EventArgs) Handles ChHormigonadoVertical.CheckedChanged
        If _Hormigon Is Nothing Then Exit Sub
        _Hormigon.Hormigon.HormigonadoVertical = ChHormigonadoVertical.Checked
        RellenarMaterial()
    End Sub
    Private Sub ChFijarRecubrimientoManualmente_CheckedChanged(sender As Object, e As EventArgs) Handles ChFijarRecubrimientoManualmente.CheckedChanged
        ' Las cajas de recubrimiento solo se editan con el recubrimiento fijado a mano.
        TRec_0.Enabled = ChFijarRecubrimientoManualmente.Checked
        TRec_1.Enabled = ChFijarRecubrimientoManualmente.Checked
        ' The boxes are enabled or disabled before this check, so their state follows the tick
        ' even without a clone.
        If _Hormigon Is Nothing Then Exit Sub
        _Hormigon.Hormigon.FijarRecubrimientoManualmente = ChFijarRecubrimientoManualmente.Checked
        RellenarMaterial()
    End Sub
    ''' <summary>
    ''' Handles both radios. A switch raises CheckedChanged on each, so the clone is set and
    ''' RellenarMaterial runs twice with the same result.
    ''' </summary>
    Private Sub OControlEjecucion_CheckedChanged(sender As Object, e As EventArgs) Handles OControlEjecucionIntenso.CheckedChanged, OControlEjecucionNormal.CheckedChanged
        LIntenso.Visible = OControlEjecucionIntenso.Checked
        If _Hormigon Is Nothing Then Exit Sub
        If OControlEjecucionIntenso.Checked Then
            _Hormigon.Hormigon.ControlEjecucion = EHE08.Hormigon.TiposControlEjecucion.Intenso
        Else
            _Hormigon.Hormigon.ControlEjecucion = EHE08.Hormigon.TiposControlEjecucion.Normal
        End If
        RellenarMaterial()
    End Sub
    Private Sub OTipoRec_CheckedChanged(sender As Object, e As EventArgs) Handles OTipoRecPref.CheckedChanged, OTipoRecGeneral.CheckedChanged
        If _Hormigon Is Nothing Then Exit Sub
        ' Both radios share this handler. The prefabricated flag follows the Pref option alone, so
        ' the General option matters only by unchecking it.
        _Hormigon.Hormigon.EsPrefabricado = OTipoRecPref.Checked
        RellenarMaterial()
    End Sub
#End Region

End Class
