' Edits a CMaterial in a dialog. The caller sets _Material, and optionally _VerResistencia, before
' showing the form. Load copies the material's values into the controls, and accepting with
' BAceptar or F3 writes them back, calls Calcular and closes with DialogResult OK. Values are
' typed in fixed base units (N/mm2, kg/m3), and TextChanged handlers use CalculaUnidades to copy
' them into mirror boxes in the units shown by LEUds and LRoUds. The mirrored values feed chained
' recalculations of shear modulus, design strengths and elastic-limit strains, so the order in
' which controls are assigned decides what ends up shown.
Imports SW.Util
Imports SW.Form.__Eventos
Imports TallaVik.Extensiones
Public Class FMaterialDef
    ''' <summary>
    ''' Must be set before the form loads: Rellenar_Material reads this instance and GrabarMaterial
    ''' writes into it, so Cancel leaves it untouched.
    ''' </summary>
    Public _Material As CMaterial

    ''' <summary>
    ''' When False, Load hides GrResistencia; by default it is shown.
    ''' </summary>
    Public _VerResistencia As Boolean = True

    Private Sub FMaterial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' F3 is a shortcut for the same accept path as BAceptar; any exception here is
                ' swallowed.
                Case Windows.Forms.Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub


    Private Sub FMaterial_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            GrResistencia.Visible = _VerResistencia
            ' Runs after visibility is set, and each control assignment inside fires the
            ' conversion and recalculation handlers below.
            Rellenar_Material()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub
    ''' <summary>
    ''' Closes with OK only when GrabarMaterial reports success, so a missing ID or a failed save
    ''' leaves the dialog open.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            If GrabarMaterial() Then
                DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after every field has been written and Calcular has run. The missing-ID
    ''' path exits with the default False. An exception is reported and also yields False, possibly
    ''' after some properties were already changed.
    ''' </summary>
    Private Function GrabarMaterial() As Boolean
        Try
            If TId.Text = "" Then
                MsgBox("Introduzca el identificador único ID")
                Exit Function
            End If

            With _Material
                ' Spaces become underscores, e.g. "Steel S275" is stored as "Steel_S275".
                .Id = TId.Text.Replace(" ", "_")
                .Nombre = TNombre.Text
                ' Only the base-unit boxes are read back; the display-unit mirror boxes are
                ' derived and never stored.
                .E_Nmm2 = A_Double(TE_Nmm2.Text, False)
                .Ro_kgm3 = A_Double(TRo_kgm3.Text, False)
                .Mu = A_Double(TMu.Text, False)
                .Term = A_Double(TTerm.Text, False)
                .G_Nmm2 = A_Double(TG_Nmm2.Text, False)
                .ColorRelleno = LColor.BackColor


                .Traccion = ChTraccion.Checked
                .Compresion = ChCompresion.Checked
                .TIgualC = ChTC.Checked

                .FC_Nmm2 = A_Double(TFC_Nmm2.Text, False)
                .FT_Nmm2 = A_Double(TFT_Nmm2.Text, False)
                .CoefMinoracion = A_Double(TCoeficienteMinoracion.Text, False)
                .CoefMinoracionAcc = A_Double(TCoeficienteMinoracionAcc.Text, False)
                .Eps_u_T = A_Double(TDefRoturaTraccion.Text, False)
                .Eps_u_C = A_Double(TDefRoturaCompresion.Text, False)

                ' Called only after every property above has been assigned.
                .Calcular()
            End With

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Selecting the whole text on focus lets a typed value replace the old one.
    ''' </summary>
    Private Sub _t_m_0_Enter(sender As Object, e As EventArgs) Handles TRo.Enter, TE.Enter, TMu.Enter, TTerm.Enter, TG.Enter, TNombre.Enter
        Try
            Dim mitext As System.Windows.Forms.TextBox = sender
            mitext.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Rellenar_Material()
        Try
            With _Material
                ' Unit labels change only when both force and length units are set; otherwise the
                ' existing labels stay. They are set before the numbers so the conversion handlers
                ' fired below use these units. LEUds_TextChanged also copies the stress unit to
                ' the strength labels.
                If .UdFuerza <> "" And .UdLongitud <> "" Then
                    LEUds.Text = .UdTensiones
                    LRoUds.Text = .UdDensidad
                    LGUds.Text = .UdTensiones
                End If

                TId.Text = .Id
                TNombre.Text = .Nombre
                ' Mu is filled before E, so the CalcularG run triggered by TE_Nmm2 uses this
                ' material's Mu.
                TMu.Text = Format(.Mu, "")
                TE_Nmm2.Text = Format(.E_Nmm2, "")
                TRo_kgm3.Text = Format(.Ro_kgm3, "")
                TTerm.Text = Format(.Term, "")
                ' This overwrites the G that CalcularG derived when TE_Nmm2 was assigned, so the
                ' stored value is what is shown.
                TG_Nmm2.Text = Format(.G_Nmm2, "")

                ChTraccion.Checked = .Traccion
                ChCompresion.Checked = .Compresion
                ChTC.Checked = .TIgualC

                TFC_Nmm2.Text = Format(.FC_Nmm2, "")
                TFT_Nmm2.Text = Format(.FT_Nmm2, "")
                TCoeficienteMinoracion.Text = Format(.CoefMinoracion, "")
                TCoeficienteMinoracionAcc.Text = Format(.CoefMinoracionAcc, "")
                TDefRoturaTraccion.Text = Format(.Eps_u_T, "")
                TDefRoturaCompresion.Text = Format(.Eps_u_C, "")
                ' A zero G with a positive E is shown as a forced-zero G. Checking ChGNulo fires
                ' CalcularG, which zeroes both G boxes.
                If .G_ud = 0 And .E_ud > 0 Then
                    ChGNulo.Checked = True
                End If
                LColor.BackColor = .ColorRelleno
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Derives G = E / (2(1 + Mu)) separately for the base-unit and display-unit boxes, e.g. E =
    ''' 210000 and Mu = 0.3 give 80769.23. With ChGNulo checked, both boxes are set to 0 instead.
    ''' Returns the display-unit G, or 0 when an exception is reported.
    ''' </summary>
    Private Function CalcularG() As Double
        Try
            If ChGNulo.Checked Then

                TG_Nmm2.Text = "0"
                TG.Text = "0"
            Else

                Dim E = A_Double(TE_Nmm2.Text, False)
                Dim E_ud = A_Double(TE.Text, False)
                Dim m = A_Double(TMu.Text, False)
                ' A negative Mu is clamped to 0 and written back, which keeps the denominator at
                ' least 1.
                If m < 0 Then
                    m = 0
                    TMu.Text = "0"
                End If
                Dim G_Nmm2 = E / 2 / (1 + m)
                Dim G = E_ud / 2 / (1 + m)

                TG_Nmm2.Text = Format(G_Nmm2, DimeFormato(G_Nmm2))
                TG.Text = Format(G, DimeFormato(G))

            End If

            CalcularG = A_Double(TG.Text, False)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub _t_m_0_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TRo.KeyDown, TE.KeyDown, TMu.KeyDown, TTerm.KeyDown, TG.KeyDown, TNombre.KeyDown
        ' Key handling for the listed boxes is delegated to shared helpers.
        KeyDown_TabConEnter(e)
    End Sub

    Private Sub _t_m_0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TRo.KeyPress, TE.KeyPress, TMu.KeyPress, TTerm.KeyPress, TG.KeyPress, TNombre.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' TE holds E in display units, so G and the strains are refreshed whenever the conversion in
    ''' TE_Nmm2_TextChanged rewrites it.
    ''' </summary>
    Private Sub TE_TextChanged(sender As Object, e As EventArgs) Handles TE.TextChanged
        CalcularG()
        CalcularEpsilon()
    End Sub
    ''' <summary>
    ''' Elastic-limit strain is design strength divided by E, shown as a percentage with two
    ''' decimals, e.g. 20 / 30000 gives 0.07. Both operands are in the display stress unit, since
    ''' every strength label copies LEUds. An unchecked direction keeps a strength of 0, and E = 0
    ''' gives 0 for both instead of dividing.
    ''' </summary>
    Private Function CalcularEpsilon() As Boolean
        Try
            Dim E = A_Double(TE.Text, False)
            Dim eps_l_T, eps_l_C As Double
            If E = 0 Then
                eps_l_T = 0
                eps_l_C = 0
            Else
                Dim T_res_T As Double
                If ChTraccion.Checked Then T_res_T = A_Double(TResTraccionMinorada.Text, False)
                Dim T_res_C As Double
                If ChCompresion.Checked Then T_res_C = A_Double(TResCompresionMinorada.Text, False)


                eps_l_C = T_res_C / E
                eps_l_T = T_res_T / E
            End If
            TDefLimiteElasticoT.Text = Format(eps_l_T * 100, "0.00")
            TDefLimiteElasticoC.Text = Format(eps_l_C * 100, "0.00")

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    Private Sub ChGNulo_CheckedChanged(sender As Object, e As EventArgs) Handles ChGNulo.CheckedChanged
        CalcularG()
    End Sub

    Private Sub LEUds_TextChanged(sender As Object, e As EventArgs) Handles LEUds.TextChanged
        Me.LFcuds.Text = LEUds.Text
        Me.LFtuds.Text = LEUds.Text
        Me.LUds.Text = LEUds.Text

    End Sub
    ''' <summary>
    ''' Design compressive strength is the strength divided by the reduction coefficient, e.g. 30 /
    ''' 1.5 = 20; a zero coefficient leaves it undivided. The accidental coefficient gives the
    ''' second value the same way. Coefficient edits also fire TResistenciaTraccion_TextChanged, so
    ''' both directions update.
    ''' </summary>
    Private Sub TResistencia_TextChanged(sender As Object, e As EventArgs) Handles TResistenciaCompresion.TextChanged, TCoeficienteMinoracion.TextChanged, TCoeficienteMinoracionAcc.TextChanged
        Try
            Dim fc = A_Double(TResistenciaCompresion.Text, False)
            Dim Coefi = A_Double(TCoeficienteMinoracion.Text, False)
            Dim CoefiAcc = A_Double(TCoeficienteMinoracionAcc.Text, False)

            Dim fcd As Double = fc
            If Coefi <> 0 Then fcd = fc / Coefi
            Dim fcda As Double = fc
            If CoefiAcc <> 0 Then fcda = fc / CoefiAcc

            TResCompresionMinorada.Text = Format(fcd, DimeFormato(fcd))
            TResCompresionMinoradaAcc.Text = Format(fcda, DimeFormato(fcda))

            ' With equal tension and compression, the compressive values are copied to tension,
            ' and the tensile handlers then refresh the tensile design boxes.
            If ChTC.Checked Then
                TFT_Nmm2.Text = TFC_Nmm2.Text
                TResistenciaTraccion.Text = TResistenciaCompresion.Text
            End If
            CalcularEpsilon()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    Private Sub LColor_Click(sender As Object, e As EventArgs) Handles LColor.Click
        Try
            ' The chosen colour is held only in LColor until GrabarMaterial copies it to
            ' ColorRelleno; cancelling the colour dialog keeps the current colour.
            Dim mcolor As New ColorDialog
            If mcolor.ShowDialog() = DialogResult.OK Then
                LColor.BackColor = mcolor.Color
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' While checked, the tensile base box mirrors the compressive one and is locked; unchecking
    ''' only unlocks it and keeps its current value.
    ''' </summary>
    Private Sub ChTC_CheckedChanged(sender As Object, e As EventArgs) Handles ChTC.CheckedChanged
        Try
            If ChTC.Checked Then
                TFT_Nmm2.Text = TFC_Nmm2.Text
                TFT_Nmm2.Enabled = False
            Else
                TFT_Nmm2.Enabled = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChTraccion_CheckedChanged(sender As Object, e As EventArgs) Handles ChTraccion.CheckedChanged
        Try

            ' Shows the tension inputs only while tension applies; ChTC ends up visible only when
            ' compression is also checked.
            Dim visible = ChTraccion.Checked
            ChTC.Visible = visible
            TFT_Nmm2.Visible = visible
            TResistenciaTraccion.Visible = visible
            TResTraccionMinorada.Visible = visible
            GrDeformacionTraccion.Visible = visible

            If visible Then
                ChTC.Visible = ChCompresion.Checked
            Else
                ChTC.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChCompresion_CheckedChanged(sender As Object, e As EventArgs) Handles ChCompresion.CheckedChanged
        Try

            ' Mirrors the tension handler for compression; ChTC stays visible only while both
            ' directions are checked.
            Dim visible = ChCompresion.Checked
            TFC_Nmm2.Visible = visible
            TResistenciaCompresion.Visible = visible
            TResCompresionMinorada.Visible = visible
            GrDeformacionCompresion.Visible = visible

            If visible Then
                ChTC.Visible = ChTraccion.Checked
            Else
                ChTC.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TResistenciaTraccion_TextChanged(sender As Object, e As EventArgs) Handles TResistenciaTraccion.TextChanged, TCoeficienteMinoracion.TextChanged, TCoeficienteMinoracionAcc.TextChanged
        Try
            Dim fc = A_Double(TResistenciaTraccion.Text, False)
            Dim Coefi = A_Double(TCoeficienteMinoracion.Text, False)
            Dim CoefiAcc = A_Double(TCoeficienteMinoracionAcc.Text, False)

            Dim fcd As Double = fc
            If Coefi <> 0 Then fcd = fc / Coefi
            Dim fcda As Double = fc
            If CoefiAcc <> 0 Then fcda = fc / CoefiAcc

            TResTraccionMinorada.Text = Format(fcd, DimeFormato(fcd))
            TResTraccionMinoradaAcc.Text = Format(fcda, DimeFormato(fcda))
            CalcularEpsilon()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            ' When the second tab is shown, the strain groups' visibility is reapplied to match
            ' the current checkboxes.
            Select Case TabC.SelectedIndex
                Case 1
                    GrDeformacionTraccion.Visible = ChTraccion.Checked
                    GrDeformacionCompresion.Visible = ChCompresion.Checked
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TResCompresionMinorada_VisibleChanged(sender As Object, e As EventArgs) Handles TResCompresionMinorada.VisibleChanged
        ' The accidental design box follows the visibility of the ordinary one, so the check
        ' handlers need only toggle the latter.
        TResCompresionMinoradaAcc.Visible = TResCompresionMinorada.Visible
    End Sub

    Private Sub TResTraccionMinorada_TextChanged(sender As Object, e As EventArgs) Handles TResTraccionMinorada.TextChanged

    End Sub
    Private Sub TResTraccionMinorada_VisibleChanged(sender As Object, e As EventArgs) Handles TResTraccionMinorada.VisibleChanged
        TResTraccionMinoradaAcc.Visible = TResTraccionMinorada.Visible

    End Sub
    Private Sub TE_Nmm2_TextChanged(sender As Object, e As EventArgs) Handles TE_Nmm2.TextChanged
        Try
            Dim Val = A_Double(TE_Nmm2.Text, False)
            ' Converts E from N/mm2 into the LEUds unit for TE, which fires TE_TextChanged; errors
            ' in this handler are swallowed.
            Val = CalculaUnidades(TiposUnidades.Tension, Val, "N/mm2", LEUds.Text)
            TE.Text = Format(Val, DimeFormato(Val))
            CalcularG()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TRo_kgm3_TextChanged(sender As Object, e As EventArgs) Handles TRo_kgm3.TextChanged
        Try
            Dim Val = A_Double(TRo_kgm3.Text, False)
            ' Density is converted from kg/m3 into the LRoUds unit for display only.
            Val = CalculaUnidades(TiposUnidades.Densidad, Val, "kg/m3", LRoUds.Text)
            TRo.Text = Format(Val, DimeFormato(Val))
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TResCompresionMinorada_TextChanged(sender As Object, e As EventArgs) Handles TResCompresionMinorada.TextChanged

    End Sub

    Private Sub TFC_Nmm2_TextChanged(sender As Object, e As EventArgs) Handles TFC_Nmm2.TextChanged
        Try

            Dim Val = A_Double(TFC_Nmm2.Text, False)
            ' The converted compressive strength lands in TResistenciaCompresion, which fires the
            ' design-strength and strain recalculation.
            Val = CalculaUnidades(TiposUnidades.Tension, Val, "N/mm2", LFcuds.Text)
            TResistenciaCompresion.Text = Format(Val, DimeFormato(Val))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TFT_Nmm2_TextChanged(sender As Object, e As EventArgs) Handles TFT_Nmm2.TextChanged
        Try

            Dim Val = A_Double(TFT_Nmm2.Text, False)
            ' The same conversion for tension uses LFtuds and feeds
            ' TResistenciaTraccion_TextChanged.
            Val = CalculaUnidades(TiposUnidades.Tension, Val, "N/mm2", LFtuds.Text)
            TResistenciaTraccion.Text = Format(Val, DimeFormato(Val))

        Catch ex As Exception

        End Try
    End Sub

End Class
