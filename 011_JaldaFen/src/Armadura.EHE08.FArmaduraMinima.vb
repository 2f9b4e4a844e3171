' Computes the minimum reinforcement of a concrete element under EHE08 and shows the results in
' labels: geometric ratios and areas, the mechanical minimum for bending, compression limits,
' stirrup diameter and spacing, skin bar spacing and tension reinforcement. Load selects the radio
' button for z_TipoElemento, ensures a section exists, then copies section and material values
' into text boxes. Almost every input change, including those copies, reruns Calcula_Todo. EHE_Mat
' must be set before the form loads, because the material labels and every calculation read it and
' cast its AceroPasivo to EHE08.Acero. F3 or the Accept button closes with OK, and Escape or the
' Cancel button closes with Cancel.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports CMC = SW.Util.CMC

Imports SL.General
Imports SL.Geometria2D
Imports SL.Matematicas
Imports SL.OpenSee
Imports SL.Win32

Imports MITEVEX
Imports SW.General
Imports SW.WinForm
Imports SW.Diseno

Imports BelreMex
Imports BelreMex.EHE08
Imports JaldaFen.EHE08.ArmaduraMinima

Imports TallaVik.Extensiones


Public Class FArmaduraMinima

    Public z_TipoElemento As TipoElemento
    Public z_Seccion As ClSeccion
    Public z_Materiales As ColMateriales
    Public EHE_Mat As CMaterial
    ''' <summary>
    ''' Starts at the enum's zero value until RellenaPropiedadesMaterial or the situation combo
    ''' changes it; the design strengths below depend on it.
    ''' </summary>
    Public z_Situacion As TiposSituacion = 0

    ''' <summary>
    ''' Recomputes every output from the current text of the inputs, so it runs many times during
    ''' loading, when some boxes are still empty or hold earlier values.
    ''' </summary>
    Private Sub Calcula_Todo()

        ' L1 and L2 stay 0 when their divisors are 0, so the bending check then shows "OK" for any
        ' non-negative As1.
        Dim L1, L2 As Double
        Dim Ast As Double
        Dim A1 As Double = t_ac.Text.A_Double(False) 'm2
        ' Example: 0.12 m2 gives 1200 cm2.
        Dim Acm2 As Double = A1 * 10000 '(convertir a cm).

        'Armadura longitudinal --------------------------------------------------------
        'Geometrica
        TTantoTr.Text = CuantiaMinimaGeometricaTraccion(z_TipoElemento, _
                                                        CType(EHE_Mat.AceroPasivo, EHE08.Acero).fyk_Nmm2).ToString
        TTantoCr.Text = CuantiaMinimaGeometricaCompresion(z_TipoElemento, _
                                                          CType(EHE_Mat.AceroPasivo, EHE08.Acero).fyk_Nmm2).ToString
        P_AsMinGeo_0.Text = Format(AsTraccion_cm2(z_TipoElemento, _
                                                  A1, CType(EHE_Mat.AceroPasivo, EHE08.Acero).fyk_Nmm2), "0.0#")
        P_AsMinGeo_1.Text = Format(AsCompresion_cm2(z_TipoElemento, _
                                                    A1, CType(EHE_Mat.AceroPasivo, EHE08.Acero).fyk_Nmm2), "0.0#")

        'Valores de resistencia de cálculo.
        Dim Fcd As Double = EHE_Mat.Hormigon.fcd_Nmm2(z_Situacion)
        ' Both steel strengths depend on z_Situacion, so they change whenever the situation combo
        ' changes.
        Dim FydP As Double = CType(EHE_Mat.AceroPasivo, EHE08.Acero).fyd_Nmm2(z_Situacion)
        Dim FycdP As Double = CType(EHE_Mat.AceroPasivo, EHE08.Acero).fycd(z_Situacion)

        'Mecanica
        P_Ast.Text = ""
        Dim As1 As Double = t_as1.Text.A_Double(False)
        Dim h As Double = t_h.Text.A_Double(False)
        Dim I1 As Double = t_i.Text.A_Double(False)
        Dim y1 As Double = t_y1.Text.A_Double(False)

        ' L1 is I/y1, the section modulus W1 for the fibre at distance y1 from the centroid, shown
        ' in P_W1.
        If y1 <> 0 Then L1 = I1 / y1
        P_W1.Text = Format(L1, "0.00")
        ' Minimum bending steel 0.25·(W1/h)·fcd/fyd; the 10000 factor scales W1/h the same way the
        ' area is scaled from m2 to cm2. Example: fcd 20, fyd 434.8, W1 0.0045, h 0.5 gives about
        ' 1.04.
        If h <> 0 And FydP <> 0 Then L2 = 0.25 * Fcd / FydP * L1 / h * 10000
        'Pero... Comprobar si no hemos puesto suficiente armadura:

        If L2 > As1 Then
            ' When As1 is below L2, As1 is multiplied by A. Example with the values above and As1
            ' 0.5: A = 1.5 − 0.2355 = 1.2645, so P_Asf shows 0.63.
            Dim A As Double = 1.5 - 1.95 * As1 * h * 100 * FydP / Fcd / L1 / 1000000
            P_Asf.Text = Format(A * As1, "0.00")
        Else : P_Asf.Text = "OK"
        End If

        'Armadura longitudinal --------------------------------------------------------
        Dim L5, L6 As Double
        ' Clearing P_Ast raises TNdTraccion_TextChanged, which recomputes LAst_Final before the
        ' new tension area is known.
        P_Ast.Text = ""
        Dim nd As Double = t_nd.Text.A_Double(False)
        ' Dividing fycd by 10 converts N/mm2 to kN/cm2, so L5 is in cm2 when nd is in kN. Example:
        ' nd 1000 and fycd 400 give 2.5. L6 for 1200 cm2 and fcd 20 gives 60.
        L5 = 0.1 * nd / (FycdP / 10)
        L6 = Acm2 * Fcd / FycdP
        P_Asc_0.Text = Format(L5, "0.00")
        P_Asc_1.Text = Format(L6, "0.00")

        'Cercos.
        If CoDiametroC.Text = "" Then CoDiametroC.Text = "12"
        ' An empty box is first set to 12, which raises CoDiametroC_TextChanged and runs a nested
        ' Calcula_Todo that finishes before this call continues.
        Dim DiamC As Double = CoDiametroC.Text.A_Double(False)
        If DiamC < 12 Then
            CoDiametroC.ForeColor = Color.Red
        Else ' Mayor que 12. En la norma pone que no es porque lo vale todo.
            CoDiametroC.ForeColor = Color.DarkBlue
        End If
        Dim D1 As Integer
        ' D1 is DiamC/4 rounded up, then raised to the next size in 6, 8, 10, 12, 16, 20. Example:
        ' 25 gives 6.25, then 7, then 8, and 12 gives 3, then 6. Values above 19 pass through
        ' unchanged.
        D1 = CInt(Int(DiamC / 4))
        'REdondea
        If D1 <> DiamC / 4 Then D1 = D1 + 1
        Select Case D1
            Case Is < 6 : D1 = 6
            Case 7 : D1 = 8
            Case 9 : D1 = 10
            Case 11 : D1 = 12
            Case 13, 14, 15 : D1 = 16
            Case 17, 18, 19 : D1 = 20
        End Select
        'Separación
        Dim B As Double = TAncho.Text.A_Double(False)
        ' The spacing uses the entered diameter DiamC, not the rounded stirrup diameter D1.
        Dim S1 As Double = SeparacionCercos_cm(DiamC, B, h)

        P_Cerco.Text = Format(D1, "0")
        P_Sepa.Text = Format(S1, "0.#")

        'Armadura de piel: Separación.
        Dim S2 As Double = SeparacionArmaduraLongitudinal_cm(B)
        ' Skin bar spacing depends only on the width B.
        LS_Piel.Text = Format(S2, "0.#")

        'Armadura de tracción (art.42.3.4 EHE08).
        Ast = Acm2 * EHE_Mat.Hormigon.fctm / FydP
        ' Ast = Ac·fctm/fyd in cm2. Example: 1200·2.56/434.8 gives 7.07. Setting P_Ast raises
        ' TNdTraccion_TextChanged, which then uses this value.
        P_Ast.Text = Format(Ast, "0.0#")

    End Sub

    ''' <summary>
    ''' Runs each time the form regains focus, such as after the material or section editors close.
    ''' </summary>
    Private Sub f_mingeo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        Calcula_Todo()

    End Sub


    Private Sub FArmaduraMinima_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Exceptions from closing are discarded here.
        Try
            Select Case e.KeyCode
                Case Keys.F3 : PulsarAceptar()
                Case Keys.Escape : PulsarCancelar()
            End Select
        Catch ex As Exception
        End Try


    End Sub


    Private Sub f_mingeo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' The combo is filled first so that RellenaPropiedadesMaterial can later select an
            ' index in it.
            EHE08.RellenaComboTiposSituacion(CoSituacion)

            'Rellena pantalla.
            Select Case z_TipoElemento

                ' Checking a radio button raises RaTipo_CheckedChanged, which runs Calcula_Todo
                ' before the section boxes are filled.
                Case TipoElemento.PILAR : RaTipo_0.Checked = True
                Case TipoElemento.LOSA : RaTipo_1.Checked = True
                Case TipoElemento.VIGA : RaTipo_2.Checked = True
                Case TipoElemento.MURO_Horz : RaTipo_3.Checked = True
                Case TipoElemento.MURO_Vert : RaTipo_4.Checked = True
                Case TipoElemento.ZAPATA : RaTipo_5.Checked = True
                Case TipoElemento.Nervio_Forjado : RaTipo_6.Checked = True

            End Select

            ' Without a section, every member access in RellenaPropiedadesSeccion would fail, and
            ' its empty Catch would leave the boxes blank.
            If z_Seccion Is Nothing Then z_Seccion = New ClSeccion()

            RellenaPropiedadesSeccion()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies section data into the input boxes; each TextChanged handler reruns Calcula_Todo. It
    ''' never sets a return value, so it returns False.
    ''' </summary>
    Private Function RellenaPropiedadesSeccion() As Boolean

        Dim Canto As Double
        Dim y1 As Double
        Try
            t_ac.Text = z_Seccion.A.ToString
            t_i.Text = z_Seccion.I1.ToString

            ' Canto is passed as the first argument of CantoMax and is read afterwards to derive
            ' y1.
            t_h.Text = z_Seccion.CantoMax(Canto, y1, 0).ToString
            TAncho.Text = z_Seccion.AnchoMax(0, 0, 0).ToString

            'Y1
            y1 = Canto - z_Seccion.VG
            ' t_y1 is filled last, so the Calcula_Todo runs raised by the earlier boxes still use
            ' the previous y1.
            t_y1.Text = y1.ToString

            P1.Invalidate()

            ' Must run after t_h is filled, because fctmfl reads the depth from it.
            RellenaPropiedadesMaterial()

        Catch ex As Exception
        End Try

    End Function

    Private Sub t_ac_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_ac.TextChanged
        Calcula_Todo()
    End Sub

    Private Sub t_as1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_as1.TextChanged
        Calcula_Todo()
    End Sub

    Private Sub t_nd_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_nd.TextChanged
        Calcula_Todo()
    End Sub

    Private Sub t_nd_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles t_nd.KeyPress

        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)

    End Sub

    Private Sub T_TANTO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TTantoTr.KeyPress, TTantoCr.KeyPress

        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)

    End Sub

    Private Sub t_y1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_y1.TextChanged

        Calcula_Todo()

    End Sub

    Private Function RellenaPropiedadesMaterial() As Boolean
        Try

            Select Case z_Situacion
                ' A real index change raises CoSituacion_SelectedIndexChanged, which calls back
                ' into this method and Calcula_Todo. The nested call sets the same index, so the
                ' event does not repeat.
                Case TiposSituacion.Persistente : CoSituacion.SelectedIndex = 0
                Case TiposSituacion.Transitoria : CoSituacion.SelectedIndex = 1
                Case TiposSituacion.Extraordinaria : CoSituacion.SelectedIndex = 2
                Case TiposSituacion.Sismo : CoSituacion.SelectedIndex = 3
            End Select


            Dim Canto As Double = t_h.Text.A_Double(False)
            BHormigon.Text = EHE_Mat.Hormigon.Denominacion
            BAcero.Text = EHE_Mat.AceroPasivo.Denominacion(False)

            LFcd.Text = EHE_Mat.Hormigon.fcd_Nmm2(z_Situacion).ToString
            LFyd.Text = CType(EHE_Mat.AceroPasivo, EHE08.Acero).fyd_Nmm2(z_Situacion).ToString
            LFycd.Text = CType(EHE_Mat.AceroPasivo, EHE08.Acero).fycd(z_Situacion).ToString

            LFctm.Text = Format(EHE_Mat.Hormigon.fctm, "0.00")
            ' fctm,fl depends on depth, so t_h must already be filled; t_h is in m, fctmfl takes mm.
            Lfctmfl.Text = Format(EHE_Mat.Hormigon.fctmfl(Canto * 1000), "0.00")

            ' On an exception the function ends without a value and returns False.
            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub t_ac_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_ac.KeyPress

        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)

    End Sub

    ''' <summary>
    ''' Shared by the concrete button, steel button and toolbar. Labels are refreshed before
    ''' recalculating so that both reflect the edited material.
    ''' </summary>
    Private Sub BHormigon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BHormigon.Click, BAcero.Click, TSB_Material.Click
        Try
            EHE_Mat.MostrarPantallaEditar()
            RellenaPropiedadesMaterial()
            Calcula_Todo()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub t_h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_h.TextChanged
        Try

            Calcula_Todo()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub t_i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_i.TextChanged
        Try

            Calcula_Todo()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub RaTipo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles RaTipo_6.CheckedChanged, RaTipo_5.CheckedChanged, RaTipo_4.CheckedChanged, RaTipo_3.CheckedChanged, _
    RaTipo_2.CheckedChanged, RaTipo_1.CheckedChanged, RaTipo_0.CheckedChanged
        Try

            ' Reads whichever button is checked rather than the sender, so the paired uncheck and
            ' check events compute the same type. If none is checked, z_TipoElemento keeps its
            ' value.
            If RaTipo_0.Checked Then : z_TipoElemento = EHE08.TipoElemento.PILAR
            ElseIf RaTipo_1.Checked Then : z_TipoElemento = EHE08.TipoElemento.LOSA
            ElseIf RaTipo_2.Checked Then : z_TipoElemento = EHE08.TipoElemento.VIGA
            ElseIf RaTipo_3.Checked Then : z_TipoElemento = EHE08.TipoElemento.MURO_Horz
            ElseIf RaTipo_4.Checked Then : z_TipoElemento = EHE08.TipoElemento.MURO_Vert
            ElseIf RaTipo_5.Checked Then : z_TipoElemento = EHE08.TipoElemento.ZAPATA
            ElseIf RaTipo_6.Checked Then : z_TipoElemento = EHE08.TipoElemento.Nervio_Forjado
            End If
            Calcula_Todo()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Function PulsarCancelar() As Boolean

        Try

            ' DialogResult is set before Close so the caller receives Cancel.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    Private Function PulsarAceptar() As Boolean

        Try

            ' The caller receives OK. Neither this function nor PulsarCancelar sets a return
            ' value.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close() 'Solo si es modal.

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Together with CoDiametroC_TextChanged, both choosing an item and typing a value recompute.
    ''' </summary>
    Private Sub CoDiametroC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoDiametroC.SelectedIndexChanged
        Calcula_Todo()
    End Sub

    Private Sub P1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P1.Click, TSB_Seccion.Click
        Try

            ' Editing the section is followed by refilling the boxes, which recomputes everything
            ' and repaints P1.
            z_Seccion.PantallaEditar(z_Materiales, True, True)
            RellenaPropiedadesSeccion()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub P1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles P1.Paint
        Try

            ' Drawing is skipped while no section exists.
            If z_Seccion Is Nothing Then Exit Sub
            z_Seccion.Dibuja(e.Graphics, True, False, 0, False, Nothing, False, False, 0)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TNdTraccion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNdTraccion.TextChanged, P_Ast.TextChanged
        Try

            Dim nd As Double = TNdTraccion.Text.A_Double(False)
            ' nd·1000 converts kN to N, dividing by fyd gives mm2, and /100 gives cm2. Example:
            ' 200 gives 4.60, and the Max keeps 7.07 from P_Ast.
            Dim As1 As Double = nd * 1000 / CType(EHE_Mat.AceroPasivo, EHE08.Acero).fyd_Nmm2(z_Situacion) / 100
            As1 = Max(As1, P_Ast.Text.A_Double(False))

            LAst_Final.Text = Format(As1, "0.00")


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

    Private Sub TSB_Calcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Calcular.Click

        Calcula_Todo()

    End Sub

    Private Sub CoDiametroC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoDiametroC.TextChanged
        Calcula_Todo()
    End Sub

    Private Sub CoSituacion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoSituacion.SelectedIndexChanged

        Try
            ' The new situation changes every design strength, so the labels are refreshed and the
            ' results recomputed; exceptions are discarded.
            z_Situacion = TipoSituacionDelCombo(CoSituacion)

            RellenaPropiedadesMaterial()
            Calcula_Todo()

        Catch ex As Exception

        End Try

    End Sub

End Class
