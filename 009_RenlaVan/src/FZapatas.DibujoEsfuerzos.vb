' Draws a footing's elevation with its column loads, surface loads, soil-pressure diagram and
' optional uplift diagram, and provides the bending, punching and reinforcement-dialog helpers of
' the same form. Every input is read from the form's text boxes as a Double through A_Double, so
' the text boxes are the only state these routines share. Editing a watched box or pressing F5
' calls Calcula_Zapata(False), and ArmarSeccion also calls it before opening the reinforcement
' dialog. Dibuja_Zapata works on a given Graphics surface with an origin (X_O, Z_O) at the top
' centre of the footing and a scale Esc.
Option Strict Off
Option Explicit On
Imports TallaVik.Extensiones
Imports BelreMex.EHE08

Imports BelreMex
Imports BelreMex.CMaterial
Imports SL.Dibujo
Imports System.Math
Imports SW.Form.Controles

Partial Public Class FZapatas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in real units first (effective length, overhang lengths), then multiplies the geometry
    ''' by Esc and draws. Any exception is shown in a message box instead of propagating to the
    ''' paint caller.
    ''' </summary>
    Private Sub Dibuja_Zapata(ByVal Superficie As Graphics,
                              ByRef Device As Integer,
                              ByRef X_O As Double, ByRef Z_O As Double, ByRef Esc As Double)
        Try
            Dim X, XA As Single
            Dim Xt, Yt As Double

            Dim Q_d, Q_i, Q_Ad, Q_Ai, Z_B As Double

            Dim EP As EVROLIN.Dibujo.__Dibujo = New EVROLIN.Dibujo.__Dibujo(Superficie)
            Dim Largo, Ancho, Canto As Double
            Dim A, B As Double
            Dim Qmax, N, qvs, qvr, Mmax As Double
            Dim Ta_d As Double, Tb_d As Double
            Dim Ap, Bp As Double
            Dim Ex, Ay, Az, cs, [As] As Double
            Dim cp As Double, escp As Double


            ' Only the permanent-load boxes (suffix _0) are read here; the _1 boxes are added
            ' below when loads are split.
            Largo = t_largo.Text.A_Double
            Ancho = t_ancho.Text.A_Double
            Canto = t_canto.Text.A_Double
            A = t_a.Text.A_Double
            B = t_e.Text.A_Double
            N = t_n_0.Text.A_Double
            Qmax = t_q_0.Text.A_Double
            Mmax = t_m_0.Text.A_Double

            Q_d = t_qd_0.Text.A_Double
            Q_i = t_qi_0.Text.A_Double
            Q_Ad = t_qad_0.Text.A_Double
            Q_Ai = t_qai_0.Text.A_Double

            ' A zero length, depth or width leaves nothing to scale or draw, so the method returns
            ' before touching the surface.
            If Largo = 0 Then Exit Sub
            If Canto = 0 Then Exit Sub
            If Ancho = 0 Then Exit Sub

            'Separar permanentes y variables
            If SepararCargasPermanenteVariableMenuItem.Checked Then
                ' With split loads the diagram shows the sum of the permanent and variable values,
                ' not each one separately.
                N += t_n_1.Text.A_Double
                Qmax += t_q_1.Text.A_Double
                Mmax += t_m_1.Text.A_Double
                Q_d += t_qd_1.Text.A_Double
                Q_i += t_qi_1.Text.A_Double
                Q_Ad += t_qad_1.Text.A_Double
                Q_Ai += t_qai_1.Text.A_Double
            End If

            Ex = P_PP.Text.A_Double
            Az = P_Ta.Text.A_Double
            Ay = P_Tb.Text.A_Double
            ' Overhangs from the column faces to the footing edges, with B moving the column to
            ' the right: Largo=3, B=0.2, A=0.4 gives cs=1.5 on the left and As=1.1 on the right.
            cs = Largo / 2 + B - A / 2
            [As] = Largo / 2 - B - A / 2

            ' Runs only when one edge pressure is zero and the other is not, which is the
            ' triangular (partly lifted) case. Example: r=200, Az=0, Ay=2, Ancho=2 gives
            ' cp=2*200/2/10/2=10, and escp is that length in drawing units.
            If (Az = 0 Or Ay = 0) And (Az + Ay) <> 0 Then
                '2. second method for non-symetrical foundations
                Dim r As Double = N + Ex + (Q_i + Q_Ai) * cs * Ancho + (Q_d + Q_Ad) * [As] * Ancho
                'width of the effective footing
                cp = 2 * r / (Az + Ay) / 10 / Ancho
                'display of the effective width
                escp = cp * Esc
            End If

            ' Ancho is not scaled because the elevation never draws it. cs and As were computed
            ' before this step, so they are still in real units and get Esc applied at qvs/qvr.
            Largo = Largo * Esc
            Canto = Canto * Esc
            A = A * Esc
            B = B * Esc

            '1.dibujo del alzado
            Z_B = 0.3 * Canto
            'dimension de la altura de la flecha
            Ta_d = Z_B / 2
            ' Every symbol size follows the scaled depth: Z_B is 0.3*Canto, the arrow-head size
            ' Ta_d is half of that and the arrow length Tb_d is three times it.
            Tb_d = Z_B * 3
            ' Negative vertical offsets put the columns and load symbols above the footing's top
            ' edge at Z_O. Positive offsets put the pressure diagrams below the bottom edge at
            ' Z_O+Canto.
            EP.RectanguloR(X_O - Largo / 2, Z_O, Largo, Canto)

            'Los pilares
            EP.LineaR(X_O + B + A / 2, Z_O, 0, -Z_B)
            EP.LineaR(X_O + B - A / 2, Z_O, 0, -Z_B)

            'Las letras de los pilares
            EP.Texto("A", X_O + Largo / 2 * 1.05, Z_O + 0.8 * Canto)
            ' "A" labels the right edge and "B" the left edge, matching the right pressure Az and
            ' the left pressure Ay drawn further down.
            EP.Texto("B", X_O - Largo / 2 * 1.1, Z_O + 0.8 * Canto)

            ' Vertical axis through the footing centre. The column axis is at X_O+B, so the gap
            ' between the two lines shows the eccentricity.
            EP.LineaR(CSng(X_O), CSng(Z_O), 0, CSng(Canto))
            'cargas en el pilar
            Xt = X_O + B
            ' N, Q and M symbols are stacked above the column axis, and Yt steps up after each so
            ' they do not overlap.
            Yt = Z_O - Z_B * 2

            'normal sobre el pilar

            EP.LineaR(CSng(Xt), CSng(Yt), 0, -CSng(Tb_d), Pens.Blue, "")
            EP.Texto("N=" & Format(N, ""))
            EP.LineaR(Xt - Ta_d / 2, Yt, Ta_d, 0, Pens.Blue)
            EP.LineaR(-Ta_d / 2, Ta_d, Pens.Blue)
            EP.LineaR(-Ta_d / 2, -Ta_d, Pens.Blue)
            Yt = Yt - Ta_d

            'cortante
            EP.LineaR(Xt - Tb_d / 2, Yt, Tb_d, 0, Pens.Green)
            EP.LineaR(Xt + Tb_d / 2, Yt - Ta_d / 2, 0, Ta_d)
            EP.LineaR(Ta_d, -Ta_d / 2)
            EP.LineaR(-Ta_d, -Ta_d / 2)
            EP.Texto("Q=" & Format(Qmax, ""), Xt + Tb_d / 2 + Ta_d, Yt - Ta_d)

            Yt = Yt - Ta_d * 1.5

            'momento
            'Arco
            EP.Arco(Xt - Tb_d / 4, Yt - Ta_d * 1.5, Tb_d / 2, Tb_d / 2, 0, -180)
            EP.LineaR(Xt + Tb_d / 4 - Ta_d / 2, Yt, Ta_d, 0)
            EP.LineaR(-Ta_d / 2, Ta_d)
            EP.LineaR(-Ta_d / 2, -Ta_d)
            EP.Texto("M=" & Format(Mmax, ""), Xt + Ta_d * 4, Yt - 2 * Ta_d)

            ' X is the scaled right edge and XA the scaled left edge. Both serve as anchors for
            ' the load bands and the pressure diagrams.
            X = X_O + Largo / 2
            XA = X_O - Largo / 2

            ' Band lengths are the overhangs in drawing units minus 0.2, clamped at zero so a
            ' short overhang never gives a band of negative length.
            qvs = cs * Esc - 0.2
            qvr = [As] * Esc - 0.2
            If qvs < 0 Then
                qvs = 0
            End If
            If qvr < 0 Then qvr = 0

            If Q_d <> 0 Then
                'distancias del centro del pilar
                '---> solo a la derecha
                EP.Rectangulo(X, CSng(Z_O - Ta_d / 2), CSng(-qvr), CSng(-Ta_d / 2))
                ' Right-hand bands start at the right edge and extend leftwards by qvr. Label
                ' offsets are divided by Device.
                EP.Texto("Q_terreno=" & Format(Q_d, ""), X + Ta_d, Z_O - Ta_d * 2 / Device)
            End If
            If Q_i <> 0 Then
                EP.Rectangulo(XA, CSng(Z_O - Ta_d / 2), CSng(qvs), CSng(-Ta_d / 2))
                EP.Texto("Q_terreno=" & Format(Q_i, ""), XA - Ta_d * 8 / Device, Z_O - Ta_d * 2 / Device)
            End If

            If Q_Ad <> 0 Then
                ' Liquid loads get a second band lower than the soil bands, so both can be shown
                ' on the same overhang.
                EP.Rectangulo(X, Z_O - Ta_d * 1.5, -qvr, -Ta_d / 2)
                EP.Texto("Q_líquido=" & Format(Q_Ad, ""), X + Ta_d, Z_O - Ta_d * 4 / Device)
            End If

            If Q_Ai <> 0 Then
                EP.Rectangulo(XA, Z_O - Ta_d * 1.5, qvs, -Ta_d / 2)
                EP.Texto("Q_líquido=" & Format(Q_Ai, ""), XA - Ta_d * 8 / Device, Z_O - Ta_d * 4 / Device)
            End If

            Yt = Z_O + Canto
            ' Pressures are scaled by a fixed factor of 10, independent of Esc, so the diagram
            ' depth does not follow the footing scale.
            Bp = Az * 10 'para pasar a cm
            Ap = Ay * 10

            ' Triangle case: a vertical line of the non-zero pressure at one edge, then a return
            ' line spanning escp. If both pressures are zero, the Az=0 branch runs and draws
            ' zero-height lines.
            If Az = 0 Or Ay = 0 Then
                '2. segundo método para zapatas no simétricas
                If Az = 0 Then
                    EP.LineaR(XA, Yt, 0, Ap, Pens.Red)
                    EP.LineaR(escp, -Ap, Pens.Red)
                Else
                    EP.LineaR(X, Yt, 0, Bp, Pens.Red)
                    EP.LineaR(-escp, -Bp, Pens.Red)
                End If
                ' The label shows cp in real units, not escp.
                EP.Texto("Largo ef.=" & Format(cp, "0.0#"), X_O - Largo / 2, Z_O)
            Else
                'MÉTODO NO CONVENIENTE (No triangular) ==>Conocidas strs asumir rectángulo
                EP.LineaR(XA, Yt, 0, Ap, Pens.Red)
                ' Trapezoid case: left ordinate Ap, a sloped line to the right ordinate Bp, then
                ' back up to the footing.
                EP.Linea(X, Yt + Bp, Pens.Red)
                EP.LineaR(0, -Bp, Pens.Red)
            End If
            'VALORES DE LAS TENSIONES
            EP.Texto(Format(Ay, "0.###"), XA, Yt + Ap)
            EP.Texto(Format(Az, "0.###"), X, Yt + Bp)

            If ChSubpresion.Checked = True Then
                ' The uplift diagram is placed below the deepest soil-pressure ordinate, with a
                ' 10% margin plus one unit.
                Yt = Z_O + Canto + Math.Max(Bp, Ap) * 1.1 + 1
                Az = t_sd.Text.A_Double
                Ay = t_si.Text.A_Double
                ' Uplift values reuse Az/Ay/Ap/Bp with a factor of 2 instead of 10, so the soil
                ' values are no longer available after this point.
                Bp = Az * 2 'para pasar a cm
                Ap = Ay * 2
                ' With no uplift at either edge the method returns here, skipping the labels.
                If Az = 0 And Ay = 0 Then Exit Sub
                If Az = 0 Or Ay = 0 Then
                    If Az = 0 Then
                        EP.LineaR(XA, Yt, 0, Ap, Pens.Blue)
                        ' Uplift triangles always span the full scaled length, unlike the soil
                        ' triangle, which uses the effective length.
                        EP.LineaR(Largo, -Ap, Pens.Blue)
                    Else
                        EP.LineaR(X, Yt, 0, Bp, Pens.Blue)
                        EP.LineaR(-Largo, -Bp, Pens.Blue)
                    End If
                Else
                    EP.LineaR(XA, Yt, 0, Ap, Pens.Blue)
                    EP.Linea(X, Yt + Bp, Pens.Blue)
                    EP.LineaR(0, -Bp, Pens.Blue)
                End If
                'VALORES DE LAS TENSIONES
                EP.Texto(Format(Ay, "0.###"), XA, Yt + Ap)
                EP.Texto(Format(Az, "0.###"), X, Yt + Bp)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    '===============================================================================
    Private Function MD_inf(ByRef Largo As Double, ByRef Ancho As Double, ByRef Canto As Double, ByRef A As Double, ByRef Ta As Double, ByRef Tb As Double, ByRef Qd As Double, ByRef Qi As Double, ByRef e As Double) As Double

        ' Sagging overturning moment at the critical section. Each side uses its pressure acting
        ' over the cantilever, minus the footing self-weight (density*depth) and the surface load
        ' on the overhang.
        Dim Beta As Double
        Dim Cd As Double, Ci As Double, Cd_Qd As Double, Ci_Qi As Double
        Dim Ad As Double, Ai As Double
        Dim Md As Double, Mi As Double

        Beta = t_densidad.Text.A_Double 'peso específico del hormigón

        '1.longitudes en voladizo
        Cd = Largo / 2 - e - A / 2 + 0.15 * A
        ' Cantilever measured to a section 0.15*A inside the column face, and a larger e shortens
        ' the right side. Largo=3, e=0, A=0.5 gives Cd=1.5-0.25+0.075=1.325.
        Ci = Largo / 2 + e - A / 2 + 0.15 * A

        Ad = Largo / 2 - e - A / 2
        Ai = Largo / 2 + e - A / 2

        '2.brazos de las cargas del voladizo
        Cd_Qd = Ad / 2 + 0.15 * A
        ' Lever arm of the surface load: the centre of the overhang Ad plus the 0.15*A step. In
        ' the example above, Ad=1.25 gives 0.625+0.075=0.7.
        Ci_Qi = Ai / 2 + 0.15 * A

        '3. momentos de vuelco
        Md = Ta * Ancho * Cd ^ 2 / 2 - Beta * Canto * Ancho * Cd ^ 2 / 2 - Qd * Ad * Ancho * Cd_Qd
        ' Ta and Qd pair with the right cantilever Cd, and Tb and Qi with the left cantilever Ci.
        Mi = Tb * Ancho * Ci ^ 2 / 2 - Beta * Canto * Ancho * Ci ^ 2 / 2 - Qi * Ai * Ancho * Ci_Qi

        ' Only positive (sagging) moments count here; a side with a net hogging moment contributes
        ' zero.
        If Md < 0 Then Md = 0
        If Mi < 0 Then Mi = 0

        MD_inf = Math.Abs(Math.Max(Md, Mi))

    End Function

    '=========================================================================================
    Private Function Md_sup(ByRef Largo As Double, ByRef Ancho As Double, ByRef Canto As Double, ByRef A As Double, ByRef Ta As Double, ByRef Tb As Double, ByRef Qd As Double, ByRef Qi As Double, ByRef e As Double) As Double

        ' Uses the same formulas as MD_inf but keeps only negative (hogging) moments and returns
        ' the larger magnitude of the two. The result is zero when both sides sag.
        Dim Beta As Double
        Dim Cd As Double, Ci As Double, Cd_Qd As Double, Ci_Qi As Double
        Dim Ad As Double, Ai As Double
        Dim Md As Double, Mi As Double


        Beta = t_densidad.Text.A_Double 'peso específico del hormigón

        '1.longitudes en voladizo
        Cd = Largo / 2 - e - A / 2 + 0.15 * A
        Ci = Largo / 2 + e - A / 2 + 0.15 * A

        Ad = Largo / 2 - e - A / 2
        Ai = Largo / 2 + e - A / 2

        '2.brazos de las cargas del voladizo
        Cd_Qd = Ad / 2 + 0.15 * A
        Ci_Qi = Ai / 2 + 0.15 * A

        '3. momentos de vuelco
        Md = Ta * Ancho * Cd ^ 2 / 2 - Beta * Canto * Ancho * Cd ^ 2 / 2 - Qd * Ad * Ancho * Cd_Qd
        Mi = Tb * Ancho * Ci ^ 2 / 2 - Beta * Canto * Ancho * Ci ^ 2 / 2 - Qi * Ai * Ancho * Ci_Qi

        ' A positive moment belongs to MD_inf, so it is cleared here before taking the minimum.
        If Md > 0 Then Md = 0
        If Mi > 0 Then Mi = 0

        Md_sup = Math.Abs(Math.Min(Md, Mi))

    End Function

    '=========================================================================================
    Private Sub Punzona(ByRef EsMuro As Boolean, ByRef Ta As Double, ByRef Tb As Double, ByRef Largo As Double,
                        ByRef Ancho As Double, ByRef Canto As Double, ByRef A As Double, ByRef fck As Double,
                        ByRef Gc As Double, ByRef Sp As Double,
                        ByRef Vp As Double, ByRef Th As Double, ByRef dfcv As Double, ByRef gp As Double)

        '*Pasar a unidades de cm2
        '1.fuerza del punzonamiento
        Dim EsPila As Boolean = True

        ' Results come back through the ByRef parameters Sp, Vp, Th, dfcv and gp.
        Dim Beta As Double, Tx As Double, Vp_Sp As Double, Ap As Double, Bp As Double
        Beta = t_densidad.Text.A_Double 'peso específico del hormigón
        Tx = Math.Max(Ta, Tb)
        ' Net upward pressure: the larger edge pressure times 10, minus the footing self-weight.
        ' Values below 1e-5 are set to zero so a net downward load gives no punching force.
        Vp_Sp = Tx * 10 - Beta * Canto
        If Vp_Sp < 0.00001 Then Vp_Sp = 0

        '1.FUERZA DEL PUNZONAMIENTO
        '2.perímetro crítico
        Ap = A + Canto 'Altura efectiva en el punzonamiento
        Bp = t_a_pila.Text.A_Double + Canto 'Altura efectiva en el punzonamiento
        ' Critical dimensions are the column sizes plus the depth, capped at the footing
        ' dimensions.
        Ap = Math.Min(Ap, Largo)
        Bp = Math.Min(Bp, Ancho)

        'VALORES PARA PILAS, NO MURO
        If A > Largo Or t_a_pila.Text.A_Double > Ancho Then
            Beep()
            MsgBox("Dimensiones incorrectas")
        End If
        ' EsPila is always True, so the second Case is the wall branch. A column uses the full
        ' perimeter and the area outside the column; a wall uses two faces of width Ancho and the
        ' length outside Ap.
        Select Case EsMuro
            Case False
                Sp = 2 * (Ap + Bp) * Canto
                Vp = Vp_Sp * (Largo * Ancho - A * t_a_pila.Text.A_Double)
            Case EsPila 'muro
                Sp = 2 * Ancho * Canto
                Vp = Vp_Sp * (Largo - Ap) * Ancho
        End Select

        '5.rotura por punzonamiento: tens. tang.
        If Sp <> 0 Then
            ' Shear stress is force over the critical surface. A zero surface gives a very large
            ' stress instead of a division error.
            Th = Vp / Sp
        Else
            Th = 99999999999.0#
        End If

        '3.Cálculo de valores minorados
        dfcv = Math.Sqrt(fck / Gc) * 10

        '5.4.Rotura por punzonamiento
        If Th <> 0 Then
            ' Capacity over stress, where a larger gp means more margin. Example: fck=25 and
            ' Gc=1.5 give dfcv=sqrt(16.67)*10≈40.8. A zero stress gives the fixed value 999.
            gp = dfcv / Th
        Else
            gp = 999
        End If

    End Sub

    '=========================================================================================
    Private Function ArmarSeccion(ByVal Index As Integer) As Boolean
        Try
            ' Recalculates first so the moment boxes P_Mdi/P_Mds are current before one of them is
            ' copied into the dialog.
            Calcula_Zapata(False)

            Dim F As New FFlexionSimpleT
            F.z_TipoElemento = TipoElemento.ZAPATA
            F.IniciarFormulario(TipoElemento.NO_DEFINIDO, Nothing, 0.0, 0.0, 0.0, False)
            ' Index 0 passes the bottom moment and index 1 the top moment. Any other index leaves
            ' t_md as the dialog set it.
            Select Case Index
                Case 0 : F.t_md.Text = P_Mdi.Text
                Case 1 : F.t_md.Text = P_Mds.Text
            End Select
            F.CoUds.SelectedIndex = 1
            F.TCanto.Text = t_canto.Text
            F.TAncho.Text = t_ancho.Text
            F.ShowDialog()
            F.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' The two reinforcement buttons differ only in which moment they send.
    ''' </summary>
    Private Sub _b_armar_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_armar_0.Click
        ArmarSeccion(0)
    End Sub
    Private Sub _b_armar_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_armar_1.Click
        ArmarSeccion(1)
    End Sub

    ''' <summary>
    ''' Each check box shows or hides its matching results group.
    ''' </summary>
    Private Sub ChComprobarPunzonamiento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChComprobarPunzonamiento.CheckedChanged
        Try
            GrPunzonamiento.Visible = ChComprobarPunzonamiento.Checked
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ChComprobarVuelco_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChComprobarVuelco.CheckedChanged
        Try
            GrVuelco.Visible = ChComprobarVuelco.Checked
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ChComprobarDeslizamiento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChComprobarDeslizamiento.CheckedChanged
        Try
            GrDeslizamiento.Visible = ChComprobarDeslizamiento.Checked
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub BKah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BKah.Click
        Try
            Dim F As New FKa
            F.ShowDialog()
            ' Writing t_kah fires its TextChanged handler, so taking the coefficient from the
            ' dialog also recalculates.
            t_kah.Text = Format(F.Ka, "")
            F.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub _t_n_0_TextChanged(
                       ByVal sender As System.Object,
                       ByVal e As System.EventArgs) _
                       Handles _
                        t_n_0.TextChanged, _
                        t_n_1.TextChanged
        ' Each watched input recalculates as soon as its text changes.
        Calcula_Zapata(False)
    End Sub

    Private Sub t_si_TextChanged(
                        ByVal sender As System.Object,
                        ByVal e As System.EventArgs) _
                        Handles _
                         t_si.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub _t_m_0_TextChanged(
                        ByVal sender As System.Object,
                        ByVal e As System.EventArgs) _
                        Handles _
                         t_m_0.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub _t_m_1_TextChanged(
                        ByVal sender As System.Object,
                        ByVal e As System.EventArgs) _
                        Handles _
                         t_m_1.TextChanged
        Calcula_Zapata(False)
    End Sub

    Private Sub FZapatas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' F5 forces a recalculation; any error raised here is swallowed without a message.
                Case Keys.F5 : Calcula_Zapata(False)
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Assigning T_Fi and t_kah fires their TextChanged handlers, so Calcula_Zapata already runs
    ''' during load. This happens after EHE_Mat is created and before X_O, Z_O and Esc are assigned.
    ''' </summary>
    Friend Sub FZapatas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SepararCargasPermanenteVariableMenuItem.Checked = False
            EHE_Mat = New CMaterial(TipoMaterial.HormigonArmado, "kN", "m", Normativas.Ehe08)
            T_Fi.Text = Format(0.6, "")
            t_densidad.Text = Format(2.5, "")

            t_kah.Text = Format(0.333, "")
            TGamma_0.Text = Format(1.35, "")
            TGamma_1.Text = Format(1.5, "")

            ' Default drawing origin and scale.
            X_O = 10.5
            Z_O = 9.866666666666667
            Esc = 5

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

#Region " VALIDAR SÓLO NÚMEROS "
    ''' <summary>
    ''' Numeric boxes route keystrokes through the shared KeyPress_CorrigeComa handler, and their
    ''' Enter handlers select the whole text so typing replaces the old value.
    ''' </summary>
    Private Sub t_si_KeyPress(
                        ByVal sender As System.Object,
                        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_si.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_sd_KeyPress(
                       ByVal sender As System.Object,
                       ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_sd.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub t_sd_Enter(
                       ByVal sender As System.Object,
                       ByVal e As System.EventArgs) Handles t_sd.Enter
        t_sd.SelectAll()
    End Sub

    Private Sub t_kah_TextChanged(
                        ByVal sender As System.Object,
                        ByVal e As System.EventArgs) Handles t_kah.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub t_kah_KeyPress(
                        ByVal sender As System.Object,
                        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_kah.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_kah_Enter(
                        ByVal sender As System.Object,
                        ByVal e As System.EventArgs) Handles t_kah.Enter
        t_kah.SelectAll()
    End Sub

    Private Sub T_Fi_TextChanged(
                 ByVal sender As System.Object,
                 ByVal e As System.EventArgs) Handles T_Fi.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub T_Fi_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_Fi.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub T_Fi_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Fi.Enter
        T_Fi.SelectAll()
    End Sub
    Private Sub t_e_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_e.Enter
        t_e.SelectAll()
    End Sub

    Private Sub t_e_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_e.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_e.TextChanged
        Calcula_Zapata(False)
    End Sub

    Private Sub t_densidad_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_densidad.Enter
        t_densidad.SelectAll()
    End Sub
    Private Sub t_densidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_densidad.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
#End Region

End Class
