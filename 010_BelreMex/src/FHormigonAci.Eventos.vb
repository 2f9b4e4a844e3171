' Event handlers for a form that edits an ACI concrete material, together with its optional
' passive steel. Nearly every control change is written straight into the shared _Horm object,
' mostly into _Horm.HormigonAci, and many handlers then call RellenarMaterial to refresh the
' dependent values. Some handlers feed each other through text changes: an Ec value can flow into
' TE_Nmm2, which recomputes G into TG_Nmm2, which stores G and shows it in display units. Accept
' copies _Horm into z_Hormigon and closes with OK; Cancel drops _Horm and closes with Cancel.
Option Strict Off
Option Explicit On
Imports BelreMex.Publico
Imports TallaVik
Partial Public Class FHormigonAci
    Private d As Boolean
    Private f As Boolean

    Private Sub CoAmbEspe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoAmbEspe.SelectedIndexChanged

        LMensa.Text = ""
        ' This first select resets the class only for index 0; the family-specific value is chosen
        ' by the nested select below.
        Select Case CoAmbEspe.SelectedIndex
            Case 0 ' Caso de Sin Definir'
                _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.SinDefinir

            Case Else
        End Select

        ' The specific class is resolved from the pair (family in CoAmbiente, entry in CoAmbEspe).
        ' For example, CoAmbiente 2 with CoAmbEspe 3 gives S2. A family index of 0 forces
        ' SinDefinir whatever the second box holds. An index with no matching inner case, such as
        ' P with CoAmbEspe 3, leaves AmbClaseEspecifica as it was.
        Select Case CoAmbiente.SelectedIndex


            Case 0 ' Caso de Sin definir AMBIENTE
                _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.SinDefinir

            Case 1 ' Caso F
                Select Case CoAmbEspe.SelectedIndex
                    Case 1 ' Caso de F0'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F0

                    Case 2 ' Caso de F1'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F1

                    Case 3 ' Caso de F2'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F2

                    Case 4 ' Caso de F3'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F3

                End Select

            Case 2 ' Caso S
                Select Case CoAmbEspe.SelectedIndex

                    Case 1 ' Caso de S0'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.S0

                    Case 2 ' Caso de S1'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.S1

                    Case 3 ' Caso de S2'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.S2

                    Case 4 ' Caso de S3'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.S3

                End Select

            Case 3 ' Caso P
                Select Case CoAmbEspe.SelectedIndex
                    Case 1 ' Caso de P0'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.P0

                    Case 2 ' Caso de P1'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.P1

                End Select

            Case 4 ' Caso C
                Select Case CoAmbEspe.SelectedIndex
                    Case 1 ' Caso de C0'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.C0

                    Case 2 ' Caso de C1'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.C1

                    Case 3 ' Caso de C2'
                        _Horm.HormigonAci.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.C2
                End Select
        End Select

        ' Refreshes the derived material values after the exposure class has changed.
        RellenarMaterial()

    End Sub

    Private Sub CoFc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoFc.TextChanged

        Try

            ' The reduction coefficients are reset to 1 before the new fc is stored.
            _Horm.CoefMinoracion = 1
            _Horm.CoefMinoracionAcc = 1

            Dim fc As Double = CoFc.Text.A_Double

            ' The same fc in N/mm² goes to both the ACI concrete and the generic material, so the
            ' two stay consistent.
            _Horm.HormigonAci.fc_Nmm2 = fc
            _Horm.FC_Nmm2 = fc

            fc = EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, fc, "N/mm²", LEUds.Text)

            RellenarMaterial()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try


    End Sub

    Private Sub TArido_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TArido.TextChanged
        ' The maximum aggregate size is stored as typed, and the material is refreshed on every
        ' change.
        _Horm.HormigonAci.TMArido = TArido.Text.A_Double
        RellenarMaterial()
    End Sub

    Private Sub TArido_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TArido.Enter
        ' Selects the whole entry on focus, so typing replaces the old value.
        TArido.SelectAll()
    End Sub

    Private Sub TArido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TArido.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub TArido_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TArido.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, as Tab would.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub ChFijarRecubrimientoManualmente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChFijarRecubrimientoManualmente.CheckedChanged

        Try

            ' The cover box can be edited only while manual cover is checked.
            TRec_0.Enabled = ChFijarRecubrimientoManualmente.Checked

            _Horm.HormigonAci.FijarRecubrimientoManualmente = ChFijarRecubrimientoManualmente.Checked
            RellenarMaterial()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

    End Sub

    Private Sub ChHormigonadoVertical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChHormigonadoVertical.CheckedChanged

        _Horm.HormigonAci.HormigonadoVertical = ChHormigonadoVertical.Checked
        RellenarMaterial()

    End Sub


    Private Sub FHormigonAci_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Returns early when no material is loaded, for example after PulsarCancelar has cleared
        ' _Horm.
        If _Horm Is Nothing Then Exit Sub

        If _Horm.HormigonAci.HormigonadoVertical = True Then
            ChHormigonadoVertical.Visible = True
            ' Setting Checked raises ChHormigonadoVertical_CheckedChanged, which writes the flag
            ' back and refreshes before the refresh below.
            ChHormigonadoVertical.Checked = True
        End If


        RellenarMaterial()
    End Sub
    Private Sub _TRec_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TRec_0.TextChanged

        Try

            ' Only the value is stored here. RellenarMaterial waits until the box loses focus, so
            ' the material is not refreshed on each keystroke.
            _Horm.HormigonAci.RecMinimo_mm = TRec_0.Text.A_Double
        Catch ex As Exception
        End Try

    End Sub
    Private Sub _TRec_0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TRec_0.Leave

        Try

            RellenarMaterial()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub ChRI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChRI.CheckedChanged

        Try

            ' The formula box and its label are shown only while the override is checked. The same
            ' pattern applies to RL, SH and SV below.
            TRI.Visible = ChRI.Checked
            LRI.Visible = ChRI.Checked

            _Horm.HormigonAci.FijarRI = ChRI.Checked

            If ChRI.Checked = True Then
                If TRI.Text = "" Then

                End If
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

    End Sub
    Private Sub ChRL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChRL.CheckedChanged

        TRL.Visible = ChRL.Checked
        LRL.Visible = ChRL.Checked

        _Horm.HormigonAci.FijarRL = ChRL.Checked

    End Sub
    Private Sub ChSH_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChSH.CheckedChanged

        TSH.Visible = ChSH.Checked
        LSH.Visible = ChSH.Checked

        _Horm.HormigonAci.FijarSH = ChSH.Checked

    End Sub
    Private Sub ChSV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChSV.CheckedChanged

        TSV.Visible = ChSV.Checked
        LSV.Visible = ChSV.Checked

        _Horm.HormigonAci.FijarSV = ChSV.Checked

    End Sub

    Private Sub TRI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TRI.TextChanged

        ' The formula text is stored as typed, with no parsing here.
        _Horm.HormigonAci.FormulaRI = TRI.Text

    End Sub
    Private Sub TRL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TRL.TextChanged

        _Horm.HormigonAci.FormulaRL = TRL.Text

    End Sub
    Private Sub TSH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSH.TextChanged

        _Horm.HormigonAci.FormulaSH = TSH.Text

    End Sub
    Private Sub TSV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSV.TextChanged

        _Horm.HormigonAci.FormulaSV = TSV.Text

    End Sub



    Private Sub LEc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LEc.TextChanged

        Try


            ' When E is not set manually, the computed Ec is copied into TE_Nmm2, which fires
            ' TE_Nmm2_TextChanged and recomputes E and G.
            If ChEManual.Checked = True Then
            Else
                TE_Nmm2.Text = LEc.Text
            End If


            ' LEc is read as N/mm² and scaled by 1000 with digit grouping. For example, 25 is
            ' shown as 25,000. The second label also divides by gl_g.
            LEcKN.Text = Format(LEc.Text.A_Double * 1000, "#,###,###,##0")
            LEcTon.Text = Format(LEc.Text.A_Double * 1000 / gl_g, "#,###,###,##0")

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub


    Private Function PulsarCancelar() As Boolean

        Try

            ' _Horm is cleared so nothing edited here is kept, and the Activated handler then
            ' stops early.
            _Horm = Nothing

            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function 'PulsarCancelar

    Private Function PulsarAceptar() As Boolean

        Try

            ' An empty name is first given the default from BNombre_Click, so only the ID can
            ' block acceptance.
            If TNombre.Text = "" Then
                BNombre_Click(Nothing, Nothing)
            End If

            If TId.Text = "" Then
                MsgBox("Introduzca el identificador único ID")
                ' Returns False, the default, and leaves the form open.
                Exit Function
            End If


            ' The form closes with OK only when the copy into z_Hormigon succeeds. Otherwise it
            ' stays open and the function returns False.
            If CMaterial.Copiar(_Horm, z_Hormigon) = True Then
                DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
                Return True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try


    End Function

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()

    End Sub

    Private Sub TRo_kgm3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TRo_kgm3.TextChanged

        Try

            Dim Ro As Double = TRo_kgm3.Text.A_Double

            ' The density in kg/m³ is stored in both objects, and TDensidad shows the kN/m³ value
            ' that HormigonAci derives, with two decimals.
            _Horm.Ro_kgm3 = Ro

            _Horm.HormigonAci.Densidad_kg_m3 = Ro

            TDensidad.Text = Format(_Horm.HormigonAci.Densidad_kN_m3, "0.00")


            ' The same density is converted from kg/m3 into the unit shown in LRoUds, for display
            ' in TRo only.
            Ro = EHE08.CalculaUnidades(EHE08.TiposUnidades.Densidad, Ro, "kg/m3", LRoUds.Text)


            TRo.Text = Format(Ro, EHE08.DimeFormato(Ro))

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try


    End Sub

    Private Sub TNombre_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TNombre.TextChanged

        Try

            ' The default-name button is visible only while the name is empty.
            If TNombre.Text = "" Then
                BNombre.Visible = True

            Else
                BNombre.Visible = False
            End If

            _Horm.Nombre = TNombre.Text

        Catch ex As Exception
        End Try


    End Sub

    Private Sub TE_Nmm2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TE_Nmm2.TextChanged

        Try

            Dim valorE As Double = TE_Nmm2.Text.A_Double

            _Horm.E_Nmm2 = valorE

            _Horm.HormigonAci.E_Nmm2 = valorE
            ' Calcular runs after both E values are set, before G is derived from the updated
            ' material.
            _Horm.Calcular()

            ' The conversion into the LEUds unit only affects the TE display. E_Nmm2 keeps the
            ' N/mm2 value.
            valorE = EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, valorE, "N/mm2", LEUds.Text)


            TE.Text = Format(valorE, EHE08.DimeFormato(valorE))


            ' Writing G here fires TG_Nmm2_TextChanged, which stores it and updates TG.
            TG_Nmm2.Text = Format(_Horm.CalcularG_Nmm2(ChGNulo.Checked), "")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TMu_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMu.TextChanged

        Try

            Dim mu As Double = TMu.Text.A_Double

            _Horm.Mu = mu

            ' A change in Poisson's ratio recomputes G. ChGNulo is passed so G is calculated with
            ' or without the null option.
            TG_Nmm2.Text = Format(_Horm.CalcularG_Nmm2(ChGNulo.Checked), "")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ChGNulo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChGNulo.CheckedChanged

        Try

            TG_Nmm2.Text = Format(_Horm.CalcularG_Nmm2(ChGNulo.Checked), "")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub RaDiagramaACI08Rectangular_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RaDiagramaACI08Rectangular.CheckedChanged
        ' These radio handlers store the concrete stress block that matches the chosen button.
        _Horm.HormigonAci.Diagrama = ACI08.Hormigon.Diagramas.ACI08_Rectangular
    End Sub

    Private Sub RaDiagramaACI08Parabola_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RaDiagramaACI08Parabola.CheckedChanged
        _Horm.HormigonAci.Diagrama = ACI08.Hormigon.Diagramas.ACI08_ParabolaRectangulo
    End Sub


    Private Sub TJ1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ1.TextChanged
        Try

            Dim j1 As Double = TJ1.Text.A_Double
            _Horm.HormigonAci.J1 = j1
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TJ2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ2.TextChanged
        Try

            Dim j2 As Double = TJ2.Text.A_Double
            _Horm.HormigonAci.J2 = j2
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BNombre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BNombre.Click

        ' Only an empty name gets the default "C"; an existing name is never overwritten.
        If TNombre.Text = "" Then
            If _Horm.AceroPasivo Is Nothing Then
                TNombre.Text = "C"
            Else
                TNombre.Text = "C"
            End If
        End If

    End Sub

    Private Sub CoFyk_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoFyk.Enter
        CoFyk.SelectAll()
    End Sub
    Private Sub CoFyk_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoFyk.TextChanged

        Try

            ' Steel handlers do nothing when the material has no passive steel.
            If _Horm.AceroPasivo Is Nothing Then Exit Sub


            ' The steel partial factors are set to 1 before fyk is stored, in the same way as the
            ' concrete coefficients in CoFc_TextChanged.
            _Horm.AceroPasivo.GammaS_Persistente = 1
            _Horm.AceroPasivo.GammaS_Accidental = 1

            _Horm.AceroPasivo.fyk_Nmm2 = CoFyk.Text.A_Double

            RellenarMaterial()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

    End Sub


    Private Sub RaDiagramaAceroElastoplastico_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RaDiagramaAceroElastoplastico.CheckedChanged

        Try
            If _Horm.AceroPasivo Is Nothing Then Exit Sub
            _Horm.AceroPasivo.Diagrama = EHE08.Acero.Diagramas.ElastoPlastico
        Catch ex As Exception

        End Try

    End Sub
    Private Sub RaDiagramaAceroRigidoPlastico_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RaDiagramaAceroRigidoPlastico.CheckedChanged

        Try
            If _Horm.AceroPasivo Is Nothing Then Exit Sub
            _Horm.AceroPasivo.Diagrama = EHE08.Acero.Diagramas.RigidoPlastico
        Catch ex As Exception

        End Try

    End Sub
    Private Sub t_es_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_Es_Nmm2.TextChanged

        Try
            If _Horm.AceroPasivo Is Nothing Then Exit Sub
            _Horm.AceroPasivo.Es_Nmm2 = t_Es_Nmm2.Text.A_Double

        Catch ex As Exception
        End Try
    End Sub
    Private Sub Temax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Temax.TextChanged
        Try
            If _Horm.AceroPasivo Is Nothing Then Exit Sub

            ' The entry is a percentage and is stored as a fraction. For example, 1 becomes 0.01.
            _Horm.AceroPasivo.EpsMax = Temax.Text.A_Double / 100

        Catch ex As Exception
        End Try
    End Sub


    Private Sub LColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LColor.Click

        Try
            Dim dlg As New ColorDialog
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                LColor.BackColor = dlg.Color
                ' The chosen colour is shown on the label and stored as the fill colour. A
                ' cancelled dialog changes nothing.
                _Horm.ColorRelleno = LColor.BackColor
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub l_fck_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LL_fck.DoubleClick, l_fck.DoubleClick

        Try

            ' Opens a value prompt starting from the current fc in kg/cm2, with the target unit
            ' taken from the label. On OK the result is written to CoFc, which fires
            ' CoFc_TextChanged.
            Using f As New FPreguntarValor
                f.z_UdFinal = l_fck.Text
                f.z_UdInicial = "kg/cm2"
                f.z_Variable = "fck"
                f.z_ValorInicial = CoFc.Text.A_Double

                If f.ShowDialog = System.Windows.Forms.DialogResult.OK Then CoFc.Text = f.z_Valor.ToString()
            End Using

        Catch ex As Exception
        End Try

    End Sub
    Private Sub ll_e_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_e.DoubleClick, ll_e.DoubleClick

        Try

            ' Same prompt for E. On OK the result goes into TE_Nmm2, which recomputes E and G.
            Using f As New FPreguntarValor
                f.z_UdFinal = ll_e.Text
                f.z_UdInicial = "kg/cm2"
                f.z_Variable = "Mod.elasticidad E"
                f.z_ValorInicial = TE_Nmm2.Text.A_Double

                If f.ShowDialog = System.Windows.Forms.DialogResult.OK Then TE_Nmm2.Text = f.z_Valor.ToString()
            End Using

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TG_Nmm2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TG_Nmm2.TextChanged

        Try

            _Horm.G_Nmm2 = TG_Nmm2.Text.A_Double

            ' G is stored in N/mm², then shown in the material's display unit through G_ud.
            TG.Text = Format(_Horm.G_ud, EHE08.DimeFormato(_Horm.G_ud))

        Catch ex As Exception
        End Try

    End Sub
    Private Sub Label29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label29.Click

    End Sub
    Private Sub ChEManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChEManual.CheckedChanged

        Try

            ' Manual E is entered in TE_Nmm2, which is editable only while this box is checked.
            TE_Nmm2.Enabled = ChEManual.Checked

        Catch ex As Exception

        End Try


    End Sub
    Private Sub RaDiagramaAceroDefinido_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaDiagramaAceroDefinido.CheckedChanged


        ' The button for defining a steel diagram is shown only while the defined-diagram option
        ' is selected.
        BAceroDefinirDiagrama.Visible = RaDiagramaAceroDefinido.Checked

    End Sub

    Private Sub LDiagramaDefinido_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LDiagramaDefinido.DoubleClick

        ' Double-clicking the label reveals the defined-diagram radio button.
        RaDiagramaAceroDefinido.Visible = True

    End Sub

    Private Sub BAceroDefinirDiagrama_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceroDefinirDiagrama.Click


        Try

            ' The diagram dialog is shown modally and disposed by Using when it closes.
            Using f As New FDiagrama

                f.ShowDialog()
            End Using

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TId.TextChanged

        Try
            ' Spaces in the identifier become underscores. For example, "C 25" becomes "C_25".
            _Horm.Id = TId.Text.Replace(" ", "_")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoFc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoFc.SelectedIndexChanged
    End Sub

    Private Sub CoFciMin_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub CoFciMin_TextChanged(sender As Object, e As EventArgs) Handles CoFciMin.TextChanged

        Try
            ' The minimum and maximum f'ci values are stored in N/mm² as typed.
            _Horm.HormigonAci.fci_Min_Nmm2 = CoFciMin.Text.A_Double
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

    End Sub

    Private Sub CoFciMax_TextChanged(sender As Object, e As EventArgs) Handles CoFciMax.TextChanged

        Try
            _Horm.HormigonAci.fci_Max_Nmm2 = CoFciMax.Text.A_Double
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

    End Sub

    Private Sub TEi_TextChanged(sender As Object, e As EventArgs) Handles TEi_Nmm2.TextChanged

        Try
            _Horm.HormigonAci.Ei_Nmm2 = TEi_Nmm2.Text.A_Double
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

    End Sub

    Private Sub LLEi_DoubleClick(sender As Object, e As EventArgs) Handles LLEi.DoubleClick

        Try

            Dim fci As Double = CoFciMin.Text.A_Double
            ' Proposes Ei from f'ci_min with Ei = 4700·√f'ci. For example, 25 gives 4700·5 =
            ' 23500.00. It is written to TEi_Nmm2 only if the user answers Yes.
            Dim Ei As Double = 4700 * Math.Sqrt(fci)
            Dim sEi As String = Format(Ei, "0.00")

            If MsgBox("Ei = 4700 * SQRT( f'ci_min ) = " & sEi, vbYesNo) = vbYes Then TEi_Nmm2.Text = sEi

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")

        End Try
    End Sub


End Class


#Region "CONTROLES"

Partial Class FHormigonAci
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses above can attach to these controls.
    ''' </summary>
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents CoFciMax As System.Windows.Forms.ComboBox
    Public WithEvents TEi_Nmm2 As System.Windows.Forms.TextBox
    Public WithEvents CoFciMin As System.Windows.Forms.ComboBox
End Class

#End Region
