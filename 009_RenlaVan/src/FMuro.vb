' Works out the design forces on a cantilever wall stem on a footing and passes them on to the
' footing, shear and bending check forms. CalcularMuro reads the dimensions and loads from the
' form's text boxes. It builds three combinations of axial force, shear and moment and writes them
' as text into the LN/LQ/LM labels. It then runs each combination through a hidden FZapatas form
' to fill in the sliding, overturning, punching and pressure labels. The shear, bending and
' footing buttons read those label texts back, so CalcularMuro has to run first for them to see
' current values. DibujarMuro draws the section to scale, either on panel P1 or on a printed page
' through StrPrint.
Imports System.Math
Imports StrLib.ToolsHormigon
Imports TelreVia.StyleConstants
Imports TallaVik.Extensiones

Partial Public Class FMuro
    Inherits System.Windows.Forms.Form

    Private Sub b_salir_Click(sender As Object, e As EventArgs) Handles b_salir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The soil inputs appear or hide with the check box, and recalculating at once keeps the
    ''' result labels in step with the load cases that now apply.
    ''' </summary>
    Private Sub ChTierras_CheckedChanged(sender As Object, e As EventArgs) Handles ChTierras.CheckedChanged
        GrTierras.Visible = ChTierras.Checked
        CalcularMuro()
    End Sub

    ''' <summary>
    ''' Combination 1 is self weight, liquid and external loads; combination 2 is self weight, soil
    ''' and external loads; combination 3 adds all of them. Any exception ends the calculation in a
    ''' message box.
    ''' </summary>
    Private Function CalcularMuro() As Boolean

        Try

            ' Lh1 multiplies the stem's cross-section areas in pp and mp to turn them into
            ' weights.
            Dim Lh1 As Double = 2.5
            Dim b As Double = t_hm.Text.A_Double


            ' A zero stem height ends the calculation before any label is written, so the labels
            ' keep their previous results.
            If b = 0 Then Exit Function


            Dim a As Double = t_em.Text.A_Double
            Dim ai As Double = t_ei.Text.A_Double
            Dim ad As Double = t_ed.Text.A_Double
            ' The stem base width is the left slope offset ai plus the core a plus the right slope
            ' offset ad; for example 0.1 + 0.3 + 0.2 = 0.6.
            Dim total As Double = (ai + ad) + a


            Dim kah As Double = t_kah.Text.A_Double

            Dim Lpp As Double = t_dd.Text.A_Double
            Dim Lpps As Double = t_ds.Text.A_Double
            Dim ht As Double = t_ht.Text.A_Double
            Dim hn As Double = t_hnf.Text.A_Double

            Dim qs As Double = t_q.Text.A_Double

            Dim lv As Double = t_dl.Text.A_Double
            Dim hv As Double = t_hl.Text.A_Double

            Dim D1 As Double = t_hc.Text.A_Double
            Dim lh As Double = t_nc.Text.A_Double
            Dim hh As Double = t_qc.Text.A_Double
            Dim Ch As Double = t_mc.Text.A_Double

            ' Tierras
            Dim anchoinf As Double
            Dim anchosup As Double
            Dim triangs As Double
            Dim rectangs As Double
            Dim momrectangs As Double

            Dim trapezio As Double
            Dim momtrapezio As Double
            Dim pv3 As Double
            Dim mpv3 As Double

            Dim rectangi As Double
            Dim momrectangi As Double
            Dim pv5 As Double
            Dim mpv5 As Double

            Dim pv2 As Double
            Dim mpv2 As Double
            Dim pv6 As Double
            Dim mpv6 As Double
            Dim pv7 As Double


            If ChTierras.Checked Then
                ' By similar triangles this is the left face's horizontal offset at height hn; for
                ' example ai = 0.2, b = 4 and hn = 1 give 0.05. anchosup then adds the further
                ' offset between hn and ht.
                anchoinf = ((hn / b * ai)) ' Anchura del trapecio
                anchosup = ((ht / b * ai)) - anchoinf
                ' Triangulo
                triangs = (ht - hn) * kah * Lpp     ' Carga en el vertice
                pv2 = (ht - hn) * triangs / 2
                mpv2 = pv2 * (hn + (ht - hn) / 3)

                ' Rectangulo superior
                rectangs = triangs * hn
                momrectangs = rectangs * (hn / 2)

                ' Tercer triangulo
                pv3 = hn ^ 2 * kah * Lpps / 2
                mpv3 = pv3 * (hn / 3)

                ' Triangulo inferior
                trapezio = (ht - hn) * Lpp  ' Carga en el vertice
                ' These vertical soil weights rest on the sloping left face. Their arms are
                ' measured from the stem axis at total/2, which is why those moments are
                ' subtracted from the overturning moments below.
                rectangi = trapezio * anchosup / 2
                momrectangi = rectangi * (total / 2 - anchoinf - anchosup / 3)
                ' Trapecio
                pv5 = trapezio * anchoinf
                mpv5 = pv5 * (total / 2 - anchoinf / 2)
                ' Rectangulo inferior
                pv6 = hn * Lpps * anchoinf / 2
                mpv6 = pv6 * (total / 2 - anchoinf / 3)

                ' pv7 collects the vertical soil weights and pv2 the horizontal thrusts, and mpv2
                ' nets their moments about the base.
                pv7 = rectangi + pv5 + pv6
                pv2 = pv2 + rectangs + pv3
                'Momento respecto la parte inferior
                mpv2 = mpv2 + momrectangs + mpv3 - momrectangi - mpv5 - mpv6

            End If


            ' Momento respecto a la parte inferior
            If ChTierras.Checked Then
                ' These lines assign pv3, momrectangi and mpv3 again. Combinations 2 and 3 use
                ' these values, and momrectangi = hn²/2 goes into their shear sums.
                pv3 = hn * 1 * anchoinf / 2
                momrectangi = hn ^ 2 / 2

                mpv3 = (hn ^ 3) / 6 - pv3 * (total / 2 - (anchoinf / 3))

            End If

            Dim Nliq As Double
            Dim Hliq As Double
            Dim Mliq As Double

            'Hay nivel freático
            If ChLiquido.Checked Then
                ' spv5 is the right face's offset at liquid height hv. Hliq and the first term of
                ' Mliq carry a negative sign; for example hv = 2 and lv = 1 give Hliq = −2 and a
                ' first moment term of −8/6 ≈ −1.33.
                Dim spv5 As Double = ad * hv / b
                Nliq = hv * lv * spv5 / 2
                Hliq = -(hv ^ 2) / 2 * lv
                Mliq = -(hv ^ 3) / 6 * lv + Nliq * (total / 2 - (spv5 / 3))
            End If


            ' Tierras Cargas mueertas
            If ChTierras.Checked Then
                ' Surcharge qs acts over the top width of the left face for vertical load, and
                ' kah·qs over the height ht for horizontal load. A uniform pressure gives a moment
                ' of kah·qs·ht²/2 about the base.
                pv5 = qs * (anchoinf + anchosup)
                momtrapezio = kah * qs * ht
                mpv5 = (kah * qs * (ht ^ 2) / 2) - pv5 * (total / 2 - (anchoinf + anchosup) / 2)

            End If

            ' Cargas Climáticas

            Dim Nc As Double
            Dim Tc As Double
            Dim Mc As Double


            ' When the box is unchecked, Nc, Tc and Mc stay at zero. Otherwise the moment is the
            ' shear times its height plus the applied moment; for example Q = 5, h = 3 and M = 2
            ' give 17.
            If ChAccionesExt.Checked Then ' Cargas climáticas

                'Esfuerzos Normales 
                Nc = t_nc.Text.A_Double

                'Esfueros Cortantes
                Tc = t_qc.Text.A_Double

                ' Momento de las cargas climaticas
                Mc = (t_qc.Text.A_Double * t_hc.Text.A_Double)
                Mc += t_mc.Text.A_Double
            End If




            ' Peso propio de la pantalla
            Dim pa1 As Double
            Dim m1 As Double
            Dim p2 As Double
            Dim m2 As Double
            Dim p3 As Double
            Dim m3 As Double
            Dim pp As Double
            Dim qp As Double
            Dim mp As Double


            'Pantalla izquierda
            pa1 = b * ai / 2 'Área controlada
            m1 = -total / 2 + (2 * ai / 3)  'Distancia al centro de gravedad

            'Elemnto central
            p2 = b * a
            m2 = -total / 2 + (ai + a / 2)

            'Pantalla derecha
            p3 = b * ad / 2
            m3 = -total / 2 + (ai + a + ad / 3)

            ' Pes propio del muro
            pp = Lh1 * (pa1 + p2 + p3)                ''''' Calcular peso combinado
            'Serà cero poruqe es nulo
            qp = 0
            mp = Lh1 * (pa1 * m1 + p2 * m2 + p3 * m3)

            ' Each combination sums the same self-weight terms pp, qp and mp. Terms from a
            ' disabled block stay at their zero default.
            Dim NF1 As Double = Nliq + Nc + pp
            Dim QF1 As Double = Hliq + Tc + qp
            Dim MF1 As Double = Mliq + Mc + mp
            Dim NF2 As Double = pv7 + pv3 + pv5 + Nc + pp
            Dim QF2 As Double = pv2 + momrectangi + momtrapezio + Tc + qp
            Dim MF2 As Double = mpv2 + mpv3 + mpv5 + Mc + mp
            Dim NF3 As Double = pv7 + pv3 + Nliq + pv5 + Nc + pp
            Dim QF3 As Double = pv2 + momrectangi + Hliq + momtrapezio + Tc + qp
            Dim MF3 As Double = mpv2 + mpv3 + Mliq + mpv5 + Mc + mp


            ' The two-decimal texts are what the shear, bending and footing code reads back, so
            ' later checks use these rounded values.
            LN1.Text = Format(NF1, "0.00")
            LQ1.Text = Format(QF1, "0.00")
            LM1.Text = Format(MF1, "0.00")
            LN2.Text = Format(NF2, "0.00")
            LQ2.Text = Format(QF2, "0.00")
            LM2.Text = Format(MF2, "0.00")
            LN3.Text = Format(NF3, "0.00")
            LQ3.Text = Format(QF3, "0.00")
            LM3.Text = Format(MF3, "0.00")

            ' The footing form is never shown. Using disposes it once the three combinations have
            ' been checked.
            Using Zapata1 As FZapatas = New FZapatas
            ' Sin mostrarla no hay Load: material, densidad y coeficientes por defecto aquí.
            Zapata1.FZapatas_Load(Zapata1, EventArgs.Empty)


            ' For each index, Valores_Zapata writes that combination into the footing form's
            ' inputs, and the loop then copies back the form's check texts and label colours. The
            ' larger of P_Ta and P_Tb is reported as the pressure.
            For i As Integer = 0 To 2
                ' Comprobamso con las solicitaciones
                Valores_Zapata(Zapata1, i)
                Dim t_a As Double = Zapata1.P_Ta.Text.A_Double
                Dim t_b As Double = Zapata1.P_Tb.Text.A_Double

                Dim tension As Double = Max(t_a, t_b)

                Select Case i
                    Case 0

                        ' Comprobamos unired
                        LDes1.Text = Zapata1.P_cdsd.Text
                        LVuelco1.Text = Zapata1.p_cdsv.Text
                        LPunz1.Text = Zapata1.P_Gp.Text

                        LDes1.ForeColor = Zapata1.M_Desliz.ForeColor
                        LVuelco1.ForeColor = Zapata1.m_vuelco.ForeColor
                        LPunz1.ForeColor = Zapata1.M_Punz.ForeColor


                        ' An empty format string prints the value in general form, without the
                        ' fixed decimals of the force labels.
                        LTension1.Text = Format(tension, "")

                    Case 1

                        ' Comprobamos unired
                        LDes2.Text = Zapata1.P_cdsd.Text
                        LVuelco2.Text = Zapata1.p_cdsv.Text
                        LPunz2.Text = Zapata1.P_Gp.Text

                        LDes2.ForeColor = Zapata1.M_Desliz.ForeColor
                        LVuelco2.ForeColor = Zapata1.m_vuelco.ForeColor
                        LPunz2.ForeColor = Zapata1.M_Punz.ForeColor


                        LTension2.Text = Format(tension, "")

                    Case 2


                        ' Comprobamos unired
                        LDes3.Text = Zapata1.P_cdsd.Text
                        LVuelco3.Text = Zapata1.p_cdsv.Text
                        LPunz3.Text = Zapata1.P_Gp.Text

                        LDes3.ForeColor = Zapata1.M_Desliz.ForeColor
                        LVuelco3.ForeColor = Zapata1.m_vuelco.ForeColor
                        LPunz3.ForeColor = Zapata1.M_Punz.ForeColor

                        LTension3.Text = Format(tension, "")

                End Select


            Next i

            ' This is read after the loop, so it shows the footing form's state for the last
            ' combination, index 2.
            L_DEF.Text = Zapata1.L_DEF.Text
            End Using


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Function

    Private Sub BKa_Click(sender As Object, e As EventArgs) Handles BKa.Click
        ' Ka is copied into t_kah once the dialog closes, whatever way it was closed.
        Try
            Dim FormKa As New FKa
            Call FormKa.ShowDialog()

            t_kah.Text = Format(FormKa.Ka)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ChLiquido_CheckedChanged(sender As Object, e As EventArgs) Handles ChLiquido.CheckedChanged
        ' Any exception here is dropped without a message; CalcularMuro already shows its own.
        Try
            GrLiquido.Visible = ChLiquido.Checked
            CalcularMuro()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChAccionesExt_CheckedChanged(sender As Object, e As EventArgs) Handles ChAccionesExt.CheckedChanged
        GrAccionesExt.Visible = ChAccionesExt.Checked
        CalcularMuro()
    End Sub

    ''' <summary>
    ''' One handler serves three buttons and chooses the shear label by the sender's Name. The
    ''' factored shear goes to FCortante for a 1-wide strip as deep as the stem base.
    ''' </summary>
    Private Sub BCortante1_Click(sender As Object, e As EventArgs) Handles BCortante1.Click, BCortante2.Click, BCortante3.Click

        Try
            Dim b As Double = t_hm.Text.A_Double
            Dim a As Double = t_em.Text.A_Double
            Dim ai As Double = t_ei.Text.A_Double
            Dim ad As Double = t_ed.Text.A_Double
            Dim total As Double = (ai + ad) + a
            ' coeficiente de mayoración
            Dim cm As Double

            ' The factor defaults to 1.6. The text is converted to Double, so an entry that isn't
            ' a number throws and ends in the message box below.
            cm = InputBox("Coeficiente de mayoración:", , Format(1.6))

            Dim cort As Double
            Select Case DirectCast(sender, Button).Name
                Case "BCortante1"
                    ' For example, LQ1 = "12.50" with cm = 1.6 gives cort = 20, and the form
                    ' receives its absolute value, 20.0.
                    cort = cm * LQ1.Text.A_Double
                Case "BCortante2"
                    cort = cm * LQ2.Text.A_Double
                Case "BCortante3"
                    cort = cm * LQ3.Text.A_Double
            End Select

            Dim myCort As New FCortante
            myCort.t_ancho.Text = "1"
            myCort.t_canto.Text = Format(total, "0.0##")
            myCort.t_vd.Text = Format(Abs(cort), "0.0##")
            myCort.RaSinArmadura.Checked = True

            ' abre la pantalla
            Call myCort.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' This works like the shear handler, but takes the moment labels and passes the factored
    ''' moment to the bending form.
    ''' </summary>
    Private Sub BFlexion1_Click(sender As Object, e As EventArgs) Handles BFlexion1.Click, BFlexion2.Click, BFlexion3.Click
        Try
            Dim b As Double = t_hm.Text.A_Double
            Dim a As Double = t_em.Text.A_Double
            Dim ai As Double = t_ei.Text.A_Double
            Dim ad As Double = t_ed.Text.A_Double
            Dim total As Double = (ai + ad) + a
            ' coeficiente de mayoración
            Dim cm As Double

            cm = InputBox("Coeficiente de mayoración:", , Format(1.6))

            Dim md1 As Double
            Select Case DirectCast(sender, Button).Name
                Case "BFlexion1"
                    md1 = cm * LM1.Text.A_Double
                Case "BFlexion2"
                    md1 = cm * LM2.Text.A_Double
                Case "BFlexion3"
                    md1 = cm * LM3.Text.A_Double

            End Select

            ' Flexión simple de un metro de muro con el canto de la sección y el momento mayorado.
            Dim EF As New FFlexionSimpleT
            ' The arguments are the wall element type, a width of 1, the stem base width as depth,
            ' and the positive factored moment.
            EF.IniciarFormulario(BelreMex.EHE08.TipoElemento.Muros, Nothing, 1, total, Abs(md1), False)
            EF.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub BCalcular_Click(sender As Object, e As EventArgs) Handles BCalcular.Click
        Try
            Dim CLP As New StrPrint.StrPrint

            ' The panel's graphics are set up before the calculation, so the drawing follows fresh
            ' results in small mode.
            Call CLP.IniciarSuperficieDibujo(P1.CreateGraphics)
            CalcularMuro()
            DibujarMuro(CLP, True)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BZapata1_Click(sender As Object, e As EventArgs) Handles BZapata1.Click, BZapata2.Click, BZapata3.Click
        Try
            Dim Index As Integer

            ' The button name maps to combination 0, 1 or 2, and the lambda captures that Index
            ' for the form's Load event.
            Select Case DirectCast(sender, Button).Name
                Case "BZapata1"
                    Index = 0
                Case "BZapata2"
                    Index = 1
                Case "BZapata3"
                    Index = 2
            End Select

            ' Abri la pantalla de zapata
            Dim FZapata1 As New FZapatas
            ' The wall's values go in after the form's own Load has made its material and defaults.
            AddHandler FZapata1.Load, Sub() Valores_Zapata(FZapata1, Index)
            Call FZapata1.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub FMuro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TFi starts at 0.6 each time the form loads.
        TFi.Text = Format(0.6)

    End Sub

    ''' <summary>
    ''' This fills one footing form with the stem geometry and combination Index, plus the loads
    ''' that match it. Index 0 has liquid only, 1 soil only and 2 both, in step with combinations 1
    ''' to 3. Index is passed ByRef but never changed.
    ''' </summary>
    Private Sub Valores_Zapata(FZapata As FZapatas, ByRef Index As Integer)
        Dim b As Double = t_hm.Text.A_Double
        Dim a As Double = t_em.Text.A_Double
        Dim ai As Double = t_ei.Text.A_Double
        Dim ad As Double = t_ed.Text.A_Double
        Dim total As Double = (ai + ad) + a

        Dim Lp1 As Double
        Dim d1 As Double
        Dim ht As Double

        FZapata.t_ancho.Text = "1"
        FZapata.t_largo.Text = t_lz.Text
        FZapata.t_canto.Text = t_hz.Text
        FZapata.t_e.Text = t_e.Text
        ' The footing form receives the stem base width as t_a and a 1-wide strip as t_ancho.
        FZapata.t_a.Text = Format(total, "0.0##")

        Select Case Index

            Case 0
                FZapata.t_n_0.Text = LN1.Text
                FZapata.t_q_0.Text = LQ1.Text
                FZapata.t_m_0.Text = LM1.Text

            Case 1
                FZapata.t_n_0.Text = LN2.Text
                FZapata.t_q_0.Text = LQ2.Text
                FZapata.t_m_0.Text = LM2.Text
            Case 2
                FZapata.t_n_0.Text = LN3.Text
                FZapata.t_q_0.Text = LQ3.Text
                FZapata.t_m_0.Text = LM3.Text

        End Select


        ' Comprobaciones
        FZapata.t_kah.Text = t_kah.Text

        ' Líquidos
        Dim hv As Double = t_hl.Text.A_Double
        Dim lv As Double = t_dl.Text.A_Double

        ' Here mpv5 is the liquid term hv·lv, and it is zero when the liquid box is unchecked.
        Dim mpv5 As Double = If(ChLiquido.Checked, hv * lv, 0)
        Lp1 = (t_q.Text.A_Double)

        ' tierras
        Dim qd1 As Double
        d1 = t_dd.Text.A_Double

        Dim LpZ As Double
        Dim hnf As Double

        ht = t_ht.Text.A_Double
        hnf = t_hnf.Text.A_Double
        LpZ = t_ds.Text.A_Double


        ' Surcharge plus soil above the level plus soil below it; for example q = 10, dd = 18, ht
        ' = 3, hnf = 1 and ds = 10 give 10 + 36 + 10 = 56.
        qd1 = If(ChTierras.Checked, Lp1 + d1 * (ht - hnf) + LpZ * hnf, 0) ' peso equivalente del terreno

        Select Case Index

            Case 0
                ' Peso tierras
                FZapata.t_qd_0.Text = "0"
                ' Peso liquido m0
                FZapata.t_qad_0.Text = Format(mpv5, "0.0##")
                ' Peso tierras en pantalla izquierda
                FZapata.t_qi_0.Text = "0"
                ' peso liquido interior
                FZapata.t_qai_0.Text = "0"
            Case 1

                FZapata.t_qd_0.Text = "0"
                ' Peso liquido m0
                FZapata.t_qad_0.Text = "0"

                FZapata.t_qi_0.Text = Format(qd1, "0.0##")
                ' t_qai_0 receives the level height hnf itself, in the same format.
                FZapata.t_qai_0.Text = Format(hnf, "0.0##")
            Case 2
                FZapata.t_qd_0.Text = "0"
                ' Peso liquido m0
                FZapata.t_qad_0.Text = Format(mpv5, "0.0##")

                FZapata.t_qi_0.Text = Format(qd1, "0.0##")
                FZapata.t_qai_0.Text = Format(hnf, "0.0##")

        End Select


    End Sub

    Private Sub BImprimirDibujo_Click(sender As Object, e As EventArgs) Handles BImprimirDibujo.Click
        Try
            Dim t_titulo As String
            ' The title is optional, and the second heading line is printed only when it is
            ' non-empty.
            t_titulo = InputBox("Título :")

            Dim CLP As New StrPrint.StrPrint

            ' Impresora
            CLP.IniciarImpresora(Nothing)
            ' Page positions are in mm; the heading sits at x 50, y 30 and the title 4 mm below
            ' it.
            CLP.DibujaTexto("N", "STR Hormigón - Cálculo de MUROS", 50, 30, New Font("Times New Roman", 12, FontStyle.Italic Or FontStyle.Underline))
            If t_titulo <> "" Then CLP.DibujaTexto("N", t_titulo, 50, 34, New Font("Times New Roman", 8))

            ' The drawing uses page mode (Peque False), which adds the dimension lines.
            DibujarMuro(CLP, False)
            IniciaImpresionDoc(CLP)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        Try
            Dim CLP As New StrPrint.StrPrint

            ' SelraTra
            CLP.IniciarSelraTra()

            ' The calculation runs before the drawing and report, so they use current values.
            CalcularMuro()

            DibujarMuro(CLP, True)

            ' Comprueba si es una copia demo
            Dim t_nombre As String = ""
            Dim t_empresa As String = ""
            Dim t_licencia As String = ""
            ' The report is printed only when EsDemo returns False; otherwise only a message is
            ' shown.
            If EsDemo(t_nombre, t_empresa, t_licencia) = False Then
                CLP.SelraTra.TituloNombre = "STR  Muros en ménsula con zapata rígida"
                ImprimirMuro(CLP)
            Else
                MsgBox("Copia no registrada")
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The drawing is fitted to the panel P1 when Peque is True, or to a 160 × 200 page area with
    ''' dimension lines when it is False. Y grows downward, so heights are subtracted from ydib.
    ''' </summary>
    Private Sub DibujarMuro(CLP As StrPrint.StrPrint, ByRef Peque As Boolean)

        Try

            Dim b As Double = t_hm.Text.A_Double
            If b = 0 Then Exit Sub
            Dim a As Double = t_em.Text.A_Double
            Dim ai As Double = t_ei.Text.A_Double
            Dim ad As Double = t_ed.Text.A_Double


            Dim ht As Double = t_ht.Text.A_Double
            Dim hnf As Double = t_hnf.Text.A_Double


            Dim d1 As Double = t_hl.Text.A_Double
            Dim d As Double = t_hc.Text.A_Double
            Dim lz As Double = t_lz.Text.A_Double
            Dim hz As Double = t_hz.Text.A_Double

            Dim e_z As Double = t_e.Text.A_Double

            Dim total As Double = (ai + ad) + a
            ' The footing length left over after the stem is split by eccentricity e. With lz = 3,
            ' e = 0.2 and total = 0.6, La = 1.5 − 0.2 − 0.3 = 1.0 and Ld = 3 − 0.6 − 1.0 = 1.4.
            Dim La As Double = lz / 2 - e_z - (total / 2)

            Dim Ld As Double = lz - total - La

            ' TEXTOS
            Dim t_total As Double = b
            Dim t_canto As Double = hz
            Dim t_a As String = Format(a, "")
            Dim t_esp As Double = total
            Dim t_d1 As Double = La
            Dim t_d As Double = Ld
            ' dibuja la zapata de dimensiones de la pantalla

            ' Dibuja el plano

            Dim pw As Double
            Dim ph As Double

            If Peque = True Then
                pw = P1.Width
                ph = P1.Height
            Else
                pw = 160
                ph = 200
            End If

            Dim dwg_width As Double = lz
            Dim dwg_height As Double = b + hz

            Dim xscale As Double
            If dwg_width <> 0 Then xscale = pw / dwg_width
            Dim yscale As Double
            If dwg_height <> 0 Then yscale = ph / dwg_height
            ' The smaller scale keeps both directions inside the area, and the 0.8 leaves a
            ' margin. For example, pw = 160, ph = 200, lz = 3 and b + hz = 5 give min(53.3, 40) ×
            ' 0.8 = 32. A zero extent leaves its scale at 0.
            Dim escala As Double = Min(xscale, yscale)


            escala = escala * 0.8
            ' Las dimensiones son pequeñs


            ' Escala
            b = b * escala
            a = a * escala
            ai = ai * escala
            ad = ad * escala
            total = total * escala

            ' Pantalla
            ht = ht * escala
            hnf = hnf * escala


            ' Nivel de agua
            d1 = d1 * escala
            d = d * escala
            'Zapata
            lz = lz * escala
            hz = hz * escala
            e_z = e_z * escala
            La = La * escala
            Ld = Ld * escala


            ' DIBUJA EL DIBUJO
            Dim xdib As Double
            Dim ydib As Double

            If Peque = True Then
                ' In panel mode the drawing starts at this fixed offset and gets no dimension
                ' lines.
                xdib = 14.8
                ydib = 3.2
            Else
                ' En la página todo va en mm (StrPrint): un área de 160 × 200 mm, cotas a 15 mm.
                xdib = 40
                ydib = 240

                ' Dibuja las cotas
                CLP.DibujaLineaR("N", xdib - 4, ydib + 15, 4 + Ld / 2, 0, , 1)

                CLP.DibujaTexto("N", Format(t_d, "0.0##"), xdib + Ld / 2, ydib + 15)
                CLP.DibujaLineaR("N", xdib + Ld / 2, ydib + 15, Ld / 2 + total / 2, 0, , 1)
                CLP.DibujaTexto("N", Format(t_esp, "0.0##"), xdib + Ld + total / 2, ydib + 15)
                CLP.DibujaLineaR("N", xdib + Ld + total / 2, ydib + 15, total / 2 + La / 2, 0, , 1)
                CLP.DibujaTexto("N", Format(t_d1, "0.0##"), xdib + Ld + total + La / 2, ydib + 15)
                CLP.DibujaLineaR("N", xdib + Ld + total + La / 2, ydib + 15, La / 2 + 4, 0, , 1)


                ' Each vertical tick is 8 long, centred on the dimension line, at the footing ends
                ' and at the stem faces.
                CLP.DibujaLineaR("N", xdib, ydib + 15 - 4, 0, 8, , 1)
                CLP.DibujaLineaR("N", xdib + Ld, ydib + 15 - 4, 0, 8, , 1)
                CLP.DibujaLineaR("N", xdib + Ld + total, ydib + 15 - 4, 0, 8, , 1)
                CLP.DibujaLineaR("N", xdib + lz, ydib + 15 - 4, 0, 8, , 1)


                ' The vertical dimension line sits 15 mm to the right of the footing, with ticks at
                ' the footing base, the footing top and the top of the stem.
                CLP.DibujaLineaR("N", xdib + lz + 15, ydib + 4, 0, -(hz + b + 8), , 1)
                CLP.DibujaLineaR("N", xdib + lz + 15 - 4, ydib, 8, 0, , 1)
                CLP.DibujaLineaR("N", xdib + lz + 15 - 4, ydib - hz, 8, 0, , 1)
                CLP.DibujaLineaR("N", xdib + lz + 15 - 4, ydib - hz - b, 8, 0, , 1)

                CLP.DibujaTexto("N", Format(t_canto, "0.0##"), xdib + lz + 15, ydib - hz / 2)
                CLP.DibujaTexto("N", Format(t_total, "0.0##"), xdib + lz + 15, ydib - hz - b / 2)


            End If
            ' Dibuja el plano
            CLP.DibujaLineaR("N", xdib, ydib, lz, 0)      ''' Dibuja la zapata

            CLP.DibujaLineaR("N", 0, -hz)                   ''' Dibuja la pantalla
            CLP.DibujaLineaR("N", -La, 0)
            CLP.DibujaLineaR("N", -ad, -b)
            CLP.DibujaLineaR("N", -a, 0)
            CLP.DibujaLineaR("N", -ai, b)
            CLP.DibujaLineaR("N", -Ld, 0)
            CLP.DibujaLineaR("N", 0, hz)

            ' Dibuja el nivel del líquido
            If ChLiquido.Checked Then
                ' The liquid line starts at the base of the stem's right face, at height hz + d1,
                ' and is half as long as d1. Its label is offset 0.6·escala to the right.
                d1 = t_hl.Text.A_Double * escala
                CLP.DibujaLineaR("N", xdib + lz - La, ydib - hz - d1, d1 / 2, 0)
                CLP.Xmm_actual = xdib + lz - La + 0.6 * escala

                CLP.DibujaTexto("N", "Líquido")

            End If

            ' Dibuja los niveles de las tierras
            If ChTierras.Checked Then
                ' Cota del muro
                ht = t_ht.Text.A_Double * escala
                ' Cota de liquido
                hnf = t_hnf.Text.A_Double * escala
                ' Cota del terreno
                CLP.DibujaLineaR("N", xdib + Ld, ydib - hz - ht, -ht / 2, 0)

                ' Cota del líquido
                CLP.DibujaLineaR("N", xdib + Ld, ydib - hz - hnf, -hnf / 2, 0)
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
End Class
