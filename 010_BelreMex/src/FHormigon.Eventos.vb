' Handlers for the material-editing form that carry each edited control value into _Hormigon, its
' inner Hormigon object and, when present, its AceroPasivo object, then refresh whatever is
' derived from that value. Most handlers return early while _Hormigon is Nothing, so events raised
' before a material is attached change only the controls. Writing to one text box often sets
' another, whose handler then runs, as in the chain from TE_Nmm2 to TG_Nmm2 to TG. Many handlers
' end by calling RellenarMaterial. PulsarAceptar makes sure an ID and a name exist, then closes
' with OK only after CMaterial.Copiar succeeds; PulsarCancelar closes with Cancel.
Imports TallaVik
Imports SW.Util

Partial Public Class FHormigon
    Inherits System.Windows.Forms.Form

#Region "Controles"

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to them. Temax feeds the steel's
    ''' EpsMax, LColor the fill colour, TG_Nmm2 and TG the G value and its displayed form, and TId
    ''' the material Id.
    ''' </summary>
    Public WithEvents Temax As System.Windows.Forms.TextBox
    Public WithEvents LColor As System.Windows.Forms.Label
    Public WithEvents TG_Nmm2 As System.Windows.Forms.TextBox
    Public WithEvents TG As System.Windows.Forms.TextBox
    Public WithEvents TId As System.Windows.Forms.TextBox

#End Region

#Region "Variables"


#End Region

#Region "Eventos"


    ''' <summary>
    ''' Stores the minimum cover and shows the nominal cover, which is the minimum plus the margin.
    ''' For example, 25 and 10 give 35. Empty catch blocks here and in later handlers silently drop
    ''' failures such as a half-typed value.
    ''' </summary>
    Private Sub _TRec_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRec_0.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            _Hormigon.Hormigon.RecMinimo_mm = TRec_0.Text.A_Double
            LRecNominal.Text = Format(_Hormigon.Hormigon.RecMinimo_mm + _Hormigon.Hormigon.RecMargen_mm, "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the minimum-cover handler for the margin, so LRecNominal follows whichever of the
    ''' two boxes changes.
    ''' </summary>
    Private Sub _TRec_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRec_1.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            _Hormigon.Hormigon.RecMargen_mm = TRec_1.Text.A_Double
            LRecNominal.Text = Format(_Hormigon.Hormigon.RecMinimo_mm + _Hormigon.Hormigon.RecMargen_mm, "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the material only when focus leaves either cover box, not on every keystroke as
    ''' the TextChanged handlers above do.
    ''' </summary>
    Private Sub _TRec_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRec_0.Leave,
                                                                                                  TRec_1.Leave
        Try
            RellenarMaterial()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the RI formula box and its label, and records on the material whether RI is
    ''' fixed.
    ''' </summary>
    Private Sub ChRI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChRI.CheckedChanged
        Try
            TRI.Visible = ChRI.Checked
            LRI.Visible = ChRI.Checked
            _Hormigon.Hormigon.FijarRI = ChRI.Checked

            If ChRI.Checked Then
                If TRI.Text = "" Then
                End If
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Visibility is toggled before the Nothing check, so the RL box still shows or hides when no
    ''' material is attached. The same order is used for SH and SV.
    ''' </summary>
    Private Sub ChRL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChRL.CheckedChanged
        TRL.Visible = ChRL.Checked
        LRL.Visible = ChRL.Checked
        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.FijarRL = ChRL.Checked
    End Sub
    Private Sub ChSH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChSH.CheckedChanged
        TSH.Visible = ChSH.Checked
        LSH.Visible = ChSH.Checked
        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.FijarSH = ChSH.Checked
    End Sub
    Private Sub ChSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChSV.CheckedChanged
        TSV.Visible = ChSV.Checked
        LSV.Visible = ChSV.Checked
        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.FijarSV = ChSV.Checked
    End Sub

    ''' <summary>
    ''' Stores the RI formula as the raw text. No parsing or validation happens here; the RL, SH and
    ''' SV handlers below do the same.
    ''' </summary>
    Private Sub TRI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRI.TextChanged

        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.FormulaRI = TRI.Text

    End Sub
    Private Sub TRL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRL.TextChanged


        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.FormulaRL = TRL.Text
    End Sub
    Private Sub TSH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSH.TextChanged


        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.FormulaSH = TSH.Text
    End Sub
    Private Sub TSV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSV.TextChanged

        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.FormulaSV = TSV.Text
    End Sub

    ''' <summary>
    ''' Shows LEcm in two more units: multiplied by 1000, and multiplied by 1000 then divided by
    ''' gl_g. The format has no decimals and groups thousands, so a value of 30 appears as 30,000 in
    ''' the first label.
    ''' </summary>
    Private Sub LEcm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEcm.TextChanged
        Try
            LEcmKN.Text = Format(LEcm.Text.A_Double * 1000, "#,###,###,##0")
            LEcmton.Text = Format(LEcm.Text.A_Double * 1000 / gl_g, "#,###,###,##0")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same conversion as for LEcm, applied to LEc and its two labels.
    ''' </summary>
    Private Sub LEc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEc.TextChanged

        Try
            LEcKN.Text = Format(LEc.Text.A_Double * 1000, "#,###,###,##0")
            LEcTon.Text = Format(LEc.Text.A_Double * 1000 / gl_g, "#,###,###,##0")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Maps the selected service-life option to years: index 0 gives 10, index 1 gives 25, indices
    ''' 2 and 3 give 50, and index 4 gives 100. Any other index, including -1 when nothing is
    ''' selected, also gives 100. Setting TVidaUtil.Text raises its TextChanged handler, which
    ''' stores the value and refreshes.
    ''' </summary>
    Private Sub CoVidaUtil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoVidaUtil.SelectedIndexChanged
        Try

            Dim result As Integer
            Select Case CoVidaUtil.SelectedIndex
                Case 0
                    result = 10
                Case 1
                    result = 25
                Case 2
                    result = 50
                Case 3
                    result = 50
                Case 4
                    result = 100
                Case Else
                    result = 100
            End Select
            TVidaUtil.Text = result.ToString()

        Catch ex As System.Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking the label unlocks TVidaUtil so a value outside the list can be typed.
    ''' </summary>
    Private Sub LVidaUtil_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVidaUtil.DoubleClick
        TVidaUtil.Enabled = True
    End Sub
    ''' <summary>
    ''' Stores the service life as an integer and refreshes the material. This also runs whenever
    ''' the combo box above writes a preset.
    ''' </summary>
    Private Sub TVidaUtil_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TVidaUtil.TextChanged
        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.VidaUtil = TVidaUtil.Text.A_Integer
        RellenarMaterial()

    End Sub
    ''' <summary>
    ''' Stores the value and refreshes first, then colours the box. Text turns red when the value is
    ''' outside 0.85 to 1 inclusive, so 0.8 is red and 1 is not. Out-of-range values are still
    ''' stored.
    ''' </summary>
    Private Sub TAlfacc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAlfacc.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            _Hormigon.Hormigon.Alfacc = TAlfacc.Text.A_Double
            RellenarMaterial()
            If _Hormigon.Hormigon.Alfacc >= 0.85 And _Hormigon.Hormigon.Alfacc <= 1 Then
                TAlfacc.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            Else
                TAlfacc.ForeColor = Color.Red
            End If
        Catch ex As System.Exception
            MostrarError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Stores the value and refreshes, with no range highlighting, unlike TAlfacc.
    ''' </summary>
    Private Sub TAlfact_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAlfact.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            _Hormigon.Hormigon.Alfact = TAlfact.Text.A_Double
            RellenarMaterial()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One menu check enables or disables all four safety-factor boxes, two for concrete and two
    ''' for steel.
    ''' </summary>
    Private Sub OpcionesPermitirModificarCoeficientesMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpcionesPermitirModificarCoeficientesMenuItem.CheckedChanged
        Try
            t_Gc.Enabled = OpcionesPermitirModificarCoeficientesMenuItem.Checked
            T_GcAccidental.Enabled = OpcionesPermitirModificarCoeficientesMenuItem.Checked
            T_Gs.Enabled = OpcionesPermitirModificarCoeficientesMenuItem.Checked
            T_GsAccidental.Enabled = OpcionesPermitirModificarCoeficientesMenuItem.Checked
        Catch ex As System.Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub
    ''' <summary>
    ''' Returns True after closing. If an exception is caught, the function falls through and
    ''' returns False.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            DialogResult = DialogResult.Cancel
            Close()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Asks for the ID once through an InputBox. If it is still empty, the form stays open and the
    ''' function returns False. Setting TId.Text raises TId_TextChanged, so the typed ID reaches the
    ''' material before the copy.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            If TId.Text = "" Then
                TId.Text = InputBox("Identificador único del material. ID=")
            End If
            If TId.Text = "" Then
                MsgBox("Introduzca el identificador único ID")
                Exit Function
            End If
            ' An empty name gets a default from BNombre_Click. Its text change is stored through
            ' TNombre_TextChanged before CMaterial.Copiar runs.
            If TNombre.Text = "" Then
                BNombre_Click(Nothing, Nothing)
            End If
            ' The form closes with OK only when Copiar returns True. Otherwise it stays open and
            ' the function returns False.
            If CMaterial.Copiar(_Hormigon, z_Hormigon) Then
                DialogResult = DialogResult.OK
                Close()
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Aceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    ''' <summary>
    ''' Stores the density in kg/m3 on both the outer and inner objects, shows the inner object's
    ''' kN/m3 value with two decimals, and then converts kg/m3 to the unit named in LRoUds for the
    ''' TRo display.
    ''' </summary>
    Private Sub TRo_kgm3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRo_kgm3.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            Dim t As Double = TRo_kgm3.Text.A_Double

            _Hormigon.Ro_kgm3 = t
            _Hormigon.Hormigon.Densidad_kg_m3 = t
            TDensidad.Text = Format(_Hormigon.Hormigon.Densidad_kN_m3, "0.00")

            t = EHE08.CalculaUnidades(EHE08.TiposUnidades.Densidad, t, "kg/m3", LRoUds.Text)
            TRo.Text = Format(t, EHE08.DimeFormato(t))
        Catch ex As System.Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The default-name button is visible only while the name is empty. The visibility is updated
    ''' even when no material is attached.
    ''' </summary>
    Private Sub TNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNombre.TextChanged
        Try
            If TNombre.Text = "" Then
                BNombre.Visible = True
            Else
                BNombre.Visible = False
            End If

            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            _Hormigon.Nombre = TNombre.Text
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Stores E on both the outer and inner objects and calls Calcular before recomputing G, so G
    ''' is derived after E is stored. Writing TG_Nmm2 raises its own handler, which stores G and
    ''' updates TG.
    ''' </summary>
    Private Sub TE_Nmm2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TE_Nmm2.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            Dim t As Double = TE_Nmm2.Text.A_Double

            _Hormigon.E_Nmm2 = t
            _Hormigon.Hormigon.E_Nmm2 = t
            _Hormigon.Calcular()

            t = EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, t, "N/mm2", LEUds.Text)
            TE.Text = Format(t, EHE08.DimeFormato(t))
            TG_Nmm2.Text = Format(_Hormigon.CalcularG_Nmm2(ChGNulo.Checked), "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A change in Mu only recomputes G, again through TG_Nmm2 and its handler.
    ''' </summary>
    Private Sub TMu_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMu.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            _Hormigon.Mu = TMu.Text.A_Double
            TG_Nmm2.Text = Format(_Hormigon.CalcularG_Nmm2(ChGNulo.Checked), "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The checkbox state is passed straight to CalcularG_Nmm2, which is the only effect this
    ''' option has here.
    ''' </summary>
    Private Sub ChGNulo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChGNulo.CheckedChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            TG_Nmm2.Text = Format(_Hormigon.CalcularG_Nmm2(ChGNulo.Checked), "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each of the four concrete-diagram radio handlers writes its fixed diagram value. The handler
    ''' does not read Checked.
    ''' </summary>
    Private Sub RaDiagramaEHE08Rectangular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaDiagramaEHE08Rectangular.CheckedChanged

        If _Hormigon Is Nothing Then
            Exit Sub
        End If

        _Hormigon.Hormigon.Diagrama = EHE08.Hormigon.Diagramas.EHE08_Rectangular
    End Sub
    Private Sub RaDiagramaEHE08Parabola_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaDiagramaEHE08Parabola.CheckedChanged

        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.Diagrama = EHE08.Hormigon.Diagramas.EHE08_ParabolaRectangulo
    End Sub
    Private Sub RaDiagramaEHE98Rectangular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaDiagramaEHE98Rectangular.CheckedChanged


        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.Diagrama = EHE08.Hormigon.Diagramas.EHE98_Rectangular
    End Sub
    Private Sub RaDiagramaEHE98Parabola_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaDiagramaEHE98Parabola.CheckedChanged


        If _Hormigon Is Nothing Then
            Exit Sub
        End If
        _Hormigon.Hormigon.Diagrama = EHE08.Hormigon.Diagramas.EHE98_ParabolaRectangulo
    End Sub

    ''' <summary>
    ''' J1 and J2 are stored as typed, with no refresh of the material.
    ''' </summary>
    Private Sub TJ1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ1.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            _Hormigon.Hormigon.J1 = TJ1.Text.A_Double
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TJ2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ2.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            _Hormigon.Hormigon.J2 = TJ2.Text.A_Double
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills an empty name with "HO" when the material has no AceroPasivo and "HA" when it has one.
    ''' An existing name is left unchanged.
    ''' </summary>
    Private Sub BNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNombre.Click
        If _Hormigon Is Nothing Then
            Exit Sub
        End If

        If TNombre.Text = "" Then

            If _Hormigon.AceroPasivo Is Nothing Then
                TNombre.Text = "HO"
            Else
                TNombre.Text = "HA"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting all text on entry lets typing replace the whole value. T_Gs does the same.
    ''' </summary>
    Private Sub CoFyk_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoFyk.Enter
        CoFyk.SelectAll()
    End Sub
    Private Sub T_Gs_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Gs.Enter
        T_Gs.SelectAll()
    End Sub
    ''' <summary>
    ''' Steel factors are ignored when the material has no AceroPasivo. Otherwise the persistent
    ''' factor is stored and the material is refreshed.
    ''' </summary>
    Private Sub T_Gs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Gs.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.AceroPasivo Is Nothing Then
                Exit Sub
            End If

            _Hormigon.AceroPasivo.GammaS_Persistente = T_Gs.Text.A_Double
            RellenarMaterial()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Accidental-situation counterpart of T_Gs, with the same AceroPasivo guard.
    ''' </summary>
    Private Sub T_GsAccidental_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_GsAccidental.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.AceroPasivo Is Nothing Then
                Exit Sub
            End If

            _Hormigon.AceroPasivo.GammaS_Accidental = T_GsAccidental.Text.A_Double
            RellenarMaterial()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One value feeds two fields, the outer CoefMinoracion and the inner GammaC_Persistente. Both
    ''' are written before RellenarMaterial so the refresh sees matching values. The second guard
    ''' prevents a null access on the inner object.
    ''' </summary>
    Private Sub t_Gc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_Gc.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.Hormigon Is Nothing Then
                Exit Sub
            End If

            Dim Valor As Double = t_Gc.Text.A_Double
            _Hormigon.CoefMinoracion = Valor
            _Hormigon.Hormigon.GammaC_Persistente = Valor
            RellenarMaterial()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Accidental-situation counterpart of t_Gc, keeping CoefMinoracionAcc and GammaC_Accidental
    ''' equal.
    ''' </summary>
    Private Sub T_GcAccidental_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_GcAccidental.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.Hormigon Is Nothing Then
                Exit Sub
            End If

            Dim Valor As Double = T_GcAccidental.Text.A_Double
            _Hormigon.CoefMinoracionAcc = Valor

            _Hormigon.Hormigon.GammaC_Accidental = Valor

            RellenarMaterial()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoFyk_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoFyk.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Handles TextChanged, so both typed values and values picked from the list are stored,
    ''' because picking an item changes the combo box's Text. Unlike most handlers here, errors are
    ''' shown in a message box.
    ''' </summary>
    Private Sub CoFyk_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoFyk.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.AceroPasivo Is Nothing Then
                Exit Sub
            End If

            _Hormigon.AceroPasivo.fyk_Nmm2 = CoFyk.Text.A_Double

            RellenarMaterial()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the steel diagram only when steel is present. Without AceroPasivo, the radio buttons
    ''' have no effect.
    ''' </summary>
    Private Sub RaDiagramaAceroElastoplastico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaDiagramaAceroElastoplastico.CheckedChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.AceroPasivo IsNot Nothing Then
                _Hormigon.AceroPasivo.Diagrama = EHE08.Acero.Diagramas.ElastoPlastico
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub RaDiagramaAceroRigidoPlastico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaDiagramaAceroRigidoPlastico.CheckedChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.AceroPasivo IsNot Nothing Then
                _Hormigon.AceroPasivo.Diagrama = EHE08.Acero.Diagramas.RigidoPlastico
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the steel modulus Es as typed, only when steel is present.
    ''' </summary>
    Private Sub t_es_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_Es_Nmm2.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.AceroPasivo IsNot Nothing Then
                _Hormigon.AceroPasivo.Es_Nmm2 = t_Es_Nmm2.Text.A_Double
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The box takes a percentage, which is divided by 100 before storing. For example, 1 becomes
    ''' 0.01.
    ''' </summary>
    Private Sub Temax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Temax.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            If _Hormigon.AceroPasivo IsNot Nothing Then
                _Hormigon.AceroPasivo.EpsMax = (Temax.Text.A_Double / 100)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The label's background is updated before the Nothing check, so the chosen colour shows even
    ''' when no material is attached. It is stored as ColorRelleno only when one is.
    ''' </summary>
    Private Sub LColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LColor.Click
        Try

            Dim t As New ColorDialog
            If t.ShowDialog = Windows.Forms.DialogResult.OK Then

                LColor.BackColor = t.Color
                If _Hormigon Is Nothing Then
                    Exit Sub
                End If
                _Hormigon.ColorRelleno = LColor.BackColor
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try


    End Sub

    ''' <summary>
    ''' Opens FPreguntarValor with the starting unit kg/cm2, the target unit taken from l_fck's text
    ''' and the current fck as the starting value. Only on OK is the result written back to t_fck.
    ''' It handles double-clicks on both labels.
    ''' </summary>
    Private Sub l_fck_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles l_fck.DoubleClick, LL_fck.DoubleClick
        Try
            Using f As New FPreguntarValor
                f.z_UdFinal = l_fck.Text
                f.z_UdInicial = "kg/cm2"
                f.z_Variable = "fck"
                f.z_ValorInicial = t_fck.Text.A_Double

                If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                    t_fck.Text = f.z_Valor.ToString
                End If
            End Using
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same dialog for E. Writing the result to TE_Nmm2 raises its handler, so E, G and their
    ''' displays all update.
    ''' </summary>
    Private Sub ll_e_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ll_e.DoubleClick, l_e.DoubleClick
        Try
            Using f As New FPreguntarValor
                f.z_UdFinal = ll_e.Text
                f.z_UdInicial = "kg/cm2"
                f.z_Variable = "Mod.elasticidad E"
                f.z_ValorInicial = TE_Nmm2.Text.A_Double

                If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                    TE_Nmm2.Text = f.z_Valor.ToString
                End If
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Last step of the G chain. It stores G in N/mm2 and shows G_ud in TG, formatted by
    ''' DimeFormato.
    ''' </summary>
    Private Sub TG_Nmm2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TG_Nmm2.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            _Hormigon.G_Nmm2 = TG_Nmm2.Text.A_Double
            TG.Text = Format(_Hormigon.G_ud, EHE08.DimeFormato(_Hormigon.G_ud))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores Term, and shows any error through MostrarError.
    ''' </summary>
    Private Sub TTerm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTerm.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If
            _Hormigon.Term = TTerm.Text.A_Double
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Spaces are replaced with underscores only in the stored Id, so "HA 25" is stored as "HA_25"
    ''' while the box keeps the space.
    ''' </summary>
    Private Sub TId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TId.TextChanged
        Try
            If _Hormigon Is Nothing Then
                Exit Sub
            End If

            _Hormigon.Id = TId.Text.Replace(" ", "_")
        Catch ex As Exception
        End Try

    End Sub
    Private Sub t_fck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_fck.SelectedIndexChanged
    End Sub

#End Region

End Class
