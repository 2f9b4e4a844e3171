' Windows form that computes the cracked moment of inertia of a section and, for reinforced
' concrete, a cracking moment and an equivalent inertia blended between the gross and cracked
' values. Load saves the section's MostrarArmado flag and forces it on, builds an EHE-08
' reinforced-concrete material, then runs Calcular; FormClosing puts the saved flag back. Calcular
' fills the gross properties, gets a cracked copy into _SeccionFisurada (which the paint handler
' then draws), calls Calc_M for the modular ratio and in_equiv for the equivalent inertia.
' Intermediate results live in label texts that later steps parse back, so Calcular must run
' before in_equiv or Imprimir reads them.
#Region " Imports "
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports BelreMex
Imports EVROLIN
Imports SL.Dibujo
Imports MITEVEX
Imports SelraTra
Imports TelreVia
Imports TallaVik
#End Region

Public Class FInerciaFisurada

#Region " Propiedades "
    ''' <summary>
    ''' Section under analysis; the caller must set it before the form loads, because Load closes
    ''' the form when it is Nothing.
    ''' </summary>
    Public z_Seccion As ClSeccion
    Public EHE_Mat As CMaterial
    Public z_TipoElemento As BelreMex.EHE08.TipoElemento
    ''' <summary>
    ''' Cracked section produced by Calcular; Nothing until the first calculation, in which case the
    ''' paint handler draws z_Seccion instead.
    ''' </summary>
    Private _SeccionFisurada As ClSeccion
    ''' <summary>
    ''' Value of z_Seccion.MostrarArmado at load time, restored on closing because Load forces it to
    ''' True.
    ''' </summary>
    Private _MostrarArmado As Boolean


#End Region

#Region " Impresion "
    ''' <summary>
    ''' Recalculates first so that every label copied into the report is current, then builds a
    ''' plain-text report in the SelraTra editor: section data, a reinforcement table, and results
    ''' read back from the form's labels.
    ''' </summary>
    Private Function Imprimir() As Boolean
        Try
            Calcular()

            Dim PP As New SelraTra.ClassSelraTra
            PP.IniciarEditor()

            Dim xa1 As Double, ya1 As Double
            Dim xa2 As Double, ya2 As Double
            z_Seccion.CalculaDistanciasArmaduras_m(0, xa1, ya1, xa2, ya2)

            PP.TituloNombre = "STR    Inercia fisurada"

            z_Seccion.ImprimirDatosSeccion(PP, 14)

            PP.AgregarLinea("  DISPOSICIÓN ARMADURAS:", Nothing)
            PP.AgregarLinea("  ——————————————————————", Nothing)
            PP.AgregarLinea("", Nothing)
            PP.AgregarLinea("  Contorno           As(cm²)         Dist.(cm)         Sep.(cm)", Nothing)
            PP.AgregarLinea("  ————————        ———————————      ———————————      ———————————", Nothing)

            Dim nc As Integer = z_Seccion.ColContornos.Count
            For ci As Integer = 1 To nc
                Dim contorno As ClContorno = z_Seccion.ColContornos.Item(ci)
                Dim na As Integer = contorno.Armadura_Numero
                For ai As Integer = 1 To na
                    Dim ar As Double = contorno.Armaduras(ai).As_cm2

                    ' Layers with zero area are left out of the table.
                    If ar <> 0 Then
                        Dim s As String = TallaVik.Extensiones.STR_PonEspacios(ci.ToString, 8, True, False) & "  "
                        s += TallaVik.Extensiones.STR_PonEspacios(Format(ar, ""), 15, True, False) & "  "
                        ' Depths are stored in metres and printed in cm, e.g. DistFibraSup_m 0.45
                        ' prints as 45.
                        s += TallaVik.Extensiones.STR_PonEspacios(Format(contorno.Armaduras(ai).DistFibraSup_m * 100, "0.####"), 17, True, False) & "  "
                        s += TallaVik.Extensiones.STR_PonEspacios(Format(contorno.Armaduras(ai).SepVerticalG_m * 100, "0.####"), 19, True, False)
                        PP.AgregarLinea(s, Nothing)
                    End If
                Next
                contorno = Nothing
            Next
            PP.AgregarLinea("", Nothing)
            PP.AgregarLinea("  RESULTADOS:", Nothing)
            PP.AgregarLinea("  ———————————", Nothing)
            PP.AgregarLinea("", Nothing)
            PP.AgregarLinea("     Distancia de fibra extrema a c.d.g.                   y1    = " & LProfGSeccionBruta.Text & " m", Nothing)

            ' Concrete, modulus and cracking-moment lines appear only in reinforced-concrete mode;
            ' the axial line also needs C_Compuesta.
            If ChEsHormigonArmado.Checked = True Then
                PP.AgregarLinea("     Días desde la construcción                            j     = " & t_dias.Text & " días", Nothing)
                PP.AgregarLinea("     Resistencia característica del hormigón               fck   = " & P_Fck.Text & " N/mm²", Nothing)
                PP.AgregarLinea("     Resistencia característica del hormigón a la edad j   fck,j = " & P_fckj.Text & " N/mm²", Nothing)
                PP.AgregarLinea("     Resistencia media a 28 días                           fcm   = " & P_Fcm.Text & " N/mm²", Nothing)
                PP.AgregarLinea("     Resistencia media a la edad j                         fcm,j = " & P_Fcmj.Text & " N/mm²", Nothing)
                PP.AgregarLinea("     Resistencia a flexotracción                           fct,fl= " & P_fcf.Text & " N/mm²", Nothing)
                PP.AgregarLinea("     Módulo de elasticidad del hormigón a la edad j        Ej    = " & P_Ej.Text & " N/mm²", Nothing)
                ' Es is read straight from the steel material rather than from a label.
                PP.AgregarLinea("     Módulo de elasticidad del acero                       Es    = " & DirectCast(EHE_Mat.AceroPasivo, EHE08.Acero).Es_Nmm2 & " N/mm²", Nothing)
                PP.AgregarLinea("     m = Es / Ej                                           m     = " & P_m.Text, Nothing)
                If C_Compuesta.Checked = True Then
                    PP.AgregarLinea("     Axil compresión sección                               N     = " & t_n.Text & " kN", Nothing)
                End If
                PP.AgregarLinea("     Momento de fisuración                                 Mfis  = " & P_MFis.Text & " m·kN", Nothing)
            End If
            PP.AgregarLinea("", Nothing)
            PP.AgregarLinea("     Igualando:   MOMENTO ESTATICO SUPERIOR = MOMENTO ESTATICO INFERIOR", Nothing)
            PP.AgregarLinea("", Nothing)
            PP.AgregarLinea("     Profundidad de la fibra neutra           x    = " & T_X.Text & " cm", Nothing)
            PP.AgregarLinea("     Inercia fisurada                         Ifis = " & LInerciaFisurada.Text & " m^4", Nothing)
            PP.AgregarLinea("", Nothing)
            If ChEsHormigonArmado.Checked = True Then
                PP.AgregarLinea("     Momento que actua                        Ma   = " & t_ma.Text & " m·kN", Nothing)
                PP.AgregarLinea("     Inercia equivalente                      Ie   = " & LInerciaEquivalente.Text & " m^4", Nothing)
                PP.AgregarLinea("", Nothing)
            End If
            PP.MostrarEditor("")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

#End Region

#Region "Calcular"
    ''' <summary>
    ''' Inertia by strip integration. Concrete from the top down to depth XX is cut into 2000
    ''' strips; each adds b·Δz·d² + b·Δz³/12, with d measured to ZZG. Each bar then adds its area
    ''' times (nn−1) if at or above XX, or times nn below it, times its squared distance to XX. For
    ''' XX = 0.2 m the strip is 0.0001 m thick and the first centre lies at 0.00005 m.
    ''' </summary>
    Private Function Calc_In_Fis_old(ByRef XX As Double, ByRef ZZG As Double, ByRef nn As Double) As Double
        Dim i1 As Double = 0
        Dim DELTA_X As Double, DELTA_Z As Double
        Dim i, BT, Momento_Area, FACT, Area_Total As Double
        Dim AP, DZ, AT, F, real As Double
        Dim nt As Double

        DELTA_X = 2000

        nt = z_Seccion.CantoMax(real, AP, 0)
        DZ = z_Seccion.VG - AP
        AT = nt - DZ
        ' Shows the distance from the extreme fibre to the gross centroid as a side effect.
        LProfGSeccionBruta.Text = Format(AT, "")

        ' XX is clamped to the range 0 to the total depth.
        XX = Math.Max(0.0#, XX)
        XX = Math.Min(XX, nt)
        DELTA_Z = XX / DELTA_X

        ' With XX = 0 the strip thickness is zero, so the concrete loop is skipped to avoid a zero
        ' Step.
        If DELTA_Z = 0 Then GoTo SB104
        For i = (DELTA_Z / 2) To (XX - DELTA_Z / 2) Step DELTA_Z
            DZ = ZZG - i
            BT = z_Seccion.Ancho(0, i - AP, 99999, -99999, 0)

            Momento_Area = Math.Abs(DZ) ^ 2 * BT * DELTA_Z
            FACT = 1 / 12 * DELTA_Z ^ 3 * BT
            i1 = i1 + Momento_Area + FACT
        Next i
SB104:
        Area_Total = 0

        For_A:
        z_Seccion.CalculaDistanciasArmaduras_m(0, Area_Total, 0, 0, 0)
        For ci As Integer = 1 To z_Seccion.ColContornos.Count
            Dim ct As ClContorno = z_Seccion.ColContornos.Item(ci)
            Dim nb As Integer = ct.Armadura_Numero
            For bi As Integer = 1 To nb
                F = ct.Armaduras(bi).As_cm2 / 10000
                DZ = ct.Armaduras(bi).DistFibraSup_m

                nt = Math.Abs(DZ - XX)
                If (DZ <= XX) Then
                    ' Compressed bars use nn−1 because the concrete they displace is already
                    ' counted in the strips.
                    real = F * (nn - 1)
                Else
                    real = F * nn
                End If
                i1 = i1 + nt ^ 2 * real
            Next
            ct = Nothing
        Next ci

        Return i1
    End Function

    ''' <summary>
    ''' Returns the modular ratio Es/Ej. The day count is read from t_dias into Fck. The concrete
    ''' fck from the material is scaled by (t/(t+47))^0.408…/0.66888; at t = 28 the power equals
    ''' about 0.6689, so the factor is about 1. The same factor scales fcm = fck+8. The creep
    ''' coefficient divides Ej only when long-term loads are selected. If an exception occurs, the
    ''' function returns 0.
    ''' </summary>
    Private Function Calc_M() As Double
        Try
            Dim Fck As Double = A_Double(t_dias.Text, False)
            Dim fckj As Double = Me.EHE_Mat.Hormigon.fck_Nmm2
            Dim FckEdad, FCmj, FCM As Double
            FckEdad = fckj / 0.66888 * (Fck / (Fck + 47)) ^ 0.4081632653061224
            FCM = fckj + 8
            FCmj = FCM / 0.66888 * (Fck / (Fck + 47)) ^ 0.4081632653061224
            P_fckj.Text = Format(FckEdad, "0.00")
            P_Fcm.Text = Format(FCM, "0.00")
            P_Fcmj.Text = Format(FCmj, "0.00")
            ' Flexural tensile strength 0.37·fck,j^(2/3); Calcular parses this label to build the
            ' cracking moment.
            Dim FCF As Double = 0.37 * FckEdad ^ (2 / 3)
            P_fcf.Text = Format(FCF, "0.00")
            Dim Fluencia As Double
            If _o_cargas_0.Checked = True Then
                GrFluencia.Visible = True
                Fluencia = A_Double(t_fl.Text, False)
                ' A negative creep coefficient is treated as zero.
                If Fluencia < 0 Then Fluencia = 0
            Else
                GrFluencia.Visible = False
                Fluencia = 0
            End If
            ' Example: fcm,j = 33 N/mm² with no creep gives Ej = 8500·3.208 ≈ 27264 N/mm².
            Dim EJ As Double = 8500 * (FCmj ^ (1 / 3)) / (1 + Fluencia)
            P_Ej.Text = Format(EJ, "0")
            If EJ <> 0 Then
                Calc_M = DirectCast(Me.EHE_Mat.AceroPasivo, EHE08.Acero).Es_Nmm2 / EJ
            Else
                Calc_M = 0
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Equivalent inertia Ie = (Mfis/Ma)³·Ib + (1−(Mfis/Ma)³)·Ifis, capped at Ib. Ib and Ifis are
    ''' parsed from labels, so Calcular must have filled them. Example: Mfis = 50, Ma = 100 gives
    ''' 0.125·Ib + 0.875·Ifis.
    ''' </summary>
    Private Sub in_equiv(ByRef Mfis As Double)
        Try
            Dim ma As Double = A_Double(t_ma.Text, False)
            Dim ib As Double = A_Double(LInerciaBruta.Text, False)
            Dim ifis As Double = A_Double(LInerciaFisurada.Text, False)
            Dim real As Double
            If ma <> 0 Then
                Dim int1 As Double = (Mfis / ma) ^ 3 * ib
                Dim int2 As Double = (1 - (Mfis / ma) ^ 3) * ifis
                real = int1 + int2
                If real > ib Then real = ib
            Else
                ' With no acting moment the section is treated as uncracked.
                real = ib
            End If
            LInerciaEquivalente.Text = Format(real, "")
            If real <> 0 Then
                ' Shows the stiffness ratio Ib/Ie, left blank when Ie is zero.
                _p_inercia_3.Text = Format(ib / real, "")
            Else
                _p_inercia_3.Text = ""
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Bisection for the neutral-axis depth. The trial depth starts at half the section depth with
    ''' a step of a quarter, and the step halves every pass. On each pass the static moment of the
    ''' concrete above D1 (strips of depth/500) plus compressed bars is compared with the tensile
    ''' bars weighted by nn. Example: depth 0.6 m gives D1 = 0.3, D2 = 0.15; if the upper moment is
    ''' larger, D1 moves to 0.15 and D2 becomes 0.075.
    ''' </summary>
    Private Function POS_FN_FIS_old(ByRef nn As Double) As Double
        Dim D1, D2 As Double
        Dim i As Integer
        Dim BT As Double
        Dim F, real, eps As Double
        Dim ACUM, ACUM1 As Double
        Dim AP, DZ, YG As Double
        Dim B, DTRANS As Double

        Const NUM_DIV As Double = 500
        eps = 0.000001

        DTRANS = z_Seccion.CantoMax(real, AP, 0)
        Dim Areasd_m2 As Double
        Dim DEz As Double, xa2 As Double, YSup As Double
        z_Seccion.CalculaDistanciasArmaduras_m(0, Areasd_m2, DEz, xa2, YSup)

        B = DTRANS / NUM_DIV
        ' A zero-depth section returns D1 still at its default of zero.
        If B = 0 Then GoTo SB105 'EXIT
        D1 = 0.5 * DTRANS
        D2 = 0.25 * DTRANS

        ' ACUM starts at 100 against ACUM1 at zero so the first convergence test fails.
        ACUM = 100
        i = 0
CY30:
        ' Stops when both static moments agree within eps.
        If Math.Abs(ACUM - ACUM1) <= eps Then GoTo SB105
        i = i + 1
        ACUM = 0
        ACUM1 = 0

        For DZ = B / 2 To D1 - B / 2 Step B
            YG = D1 - DZ
            BT = Me.z_Seccion.Ancho(0, DZ - AP, 99999, -99999, 0)
            ACUM = ACUM + YG * BT * B
        Next DZ

        For ci As Integer = 1 To z_Seccion.ColContornos.Count
            Dim ct As ClContorno = z_Seccion.ColContornos.Item(ci)
            Dim nb As Integer = ct.Armadura_Numero
            For bi As Integer = 1 To nb

                F = ct.Armaduras(bi).As_cm2 / 10000
                DZ = ct.Armaduras(bi).DistFibraSup_m
                If F <> 0 Then
                    Select Case DZ
                        Case Is <= D1
                            real = F * (nn - 1)
                            YG = D1 - DZ
                            ACUM = ACUM + real * YG
                            GoTo CX31
                        Case Else
                            real = F * nn
                            YG = DZ - D1
                            ACUM1 = ACUM1 + real * YG
                    End Select
                End If
CX31:
            Next
            ct = Nothing
        Next

        If ACUM >= ACUM1 Then
            D1 = D1 - D2
        Else
            D1 = D1 + D2
        End If

        D2 = 0.5 * D2
        ' If the step shrinks below eps without balance, the remaining difference is shown and the
        ' current depth is returned.
        If D2 < eps Then
            MsgBox("COMPROBAR CONVERGENCIA:" & vbCrLf & vbCrLf & "Mest.sup-Mest.inf = " & Format(ACUM - ACUM1, ""))
            GoTo SB105 'EXIT
        End If
        GoTo CY30
SB105:
        Return D1
    End Function

#End Region

    Private Sub C_Compuesta_CheckedChanged(sender As Object, e As EventArgs) Handles C_Compuesta.CheckedChanged
        Try
            ' The axial-load frame is visible only while C_Compuesta is checked.
            F_Compuesta.Visible = C_Compuesta.Checked
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

#Region "Calcular"
    ''' <summary>
    ''' Main calculation. It returns True only when it reaches the end; a zero centroid distance
    ''' exits early with False and without a cracking moment.
    ''' </summary>
    Private Function Calcular() As Boolean
        Try
            '———————————————————————————————————————
            ' CALCULAR DATOS SECCION BRUTA
            '———————————————————————————————————————
            z_Seccion.CalcularPropiedades(ClSeccion.TiposCalculo.Solo_Geometria, 0, 0, 0, 0, 0, 0, 0, 0, False, False, Nothing, 0, 0)
            LAreaBruta.Text = Format(z_Seccion.A_m2, "0.0000##")
            LInerciaBruta.Text = Format(z_Seccion.I1_m4, "0.00000##")
            ' y1 is the distance from the section's lowest computed fibre to its centroid, in m.
            LProfGSeccionBruta.Text = Format(z_Seccion.VG_m - z_Seccion.VMinCalc_m(0), "0.0000")

            Dim YG As Double
            ' The next CalcularPropiedades call must assign _SeccionFisurada; if it stays Nothing,
            ' the VG_m read throws and the catch reports it.
            _SeccionFisurada = Nothing

            '———————————————————————————————————————
            ' CALCULAR SECCION FISURADA
            '———————————————————————————————————————
            z_Seccion.CalcularPropiedades(ClSeccion.TiposCalculo.Solo_Geometria_Fisurada, 0, 0, 0, 0, 0, 0, 0, 0, False, False, _SeccionFisurada, 0, 0)

            YG = _SeccionFisurada.VG_m
            LInerciaFisurada.Text = Format(_SeccionFisurada.I1_m4, "")
            ' Neutral-axis depth in cm, taken as the cracked centroid measured from the same
            ' lowest fibre as y1.
            T_X.Text = Format((_SeccionFisurada.VG_m - z_Seccion.VMinCalc_m(0)) * 100, "0.0000")

            ' Ib is parsed from the formatted label, so it carries that label's rounding.
            Dim ib As Double = A_Double(LInerciaBruta.Text, False)

            Dim M As Double = Calc_M()
            P_m.Text = Format((M), "0.00")

            Dim Mfis As Double
            Dim FF_t1 As Double
            ' Converts N/mm² to kN/m² so that the moment comes out in m·kN.
            FF_t1 = A_Double(P_fcf.Text, False) * 1000

            Dim h As Double = A_Double(LProfGSeccionBruta.Text, False)
            If h = 0 Then Exit Function
            Dim N As Double = 0
            If C_Compuesta.Checked = True Then
                If A_Double(LAreaBruta.Text, False) <> 0 Then
                    ' The axial load in kN is spread over the gross area to give a stress in kN/m²
                    ' that is added to the tensile strength.
                    N = A_Double(t_n.Text, False) / A_Double(LAreaBruta.Text, False)
                Else
                    MsgBox("Area = 0   !!")
                End If
            End If

            ' Example: fct,fl 2.56 N/mm² (2560 kN/m²), Ib 0.0054 m⁴, y1 0.3 m, no axial gives Mfis
            ' = 46.08 m·kN.
            Mfis = ((FF_t1 + N) * ib / h)
            ' Mfis is passed directly, because its label is only written on the next line.
            in_equiv(Mfis)
            P_MFis.Text = Format(Mfis, "0.00")

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

#End Region

    ''' <summary>
    ''' One handler serves both load-type radio buttons; the creep group is shown only for long-term
    ''' loads, matching the test in Calc_M.
    ''' </summary>
    Private Sub _o_cargas_0_CheckedChanged(sender As Object, e As EventArgs) Handles _o_cargas_1.CheckedChanged, _o_cargas_0.CheckedChanged
        Try
            If _o_cargas_0.Checked = True Then
                GrFluencia.Visible = True
            Else
                GrFluencia.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub BFluencia_Click(sender As Object, e As EventArgs) Handles BFluencia.Click
        Try
            Dim FF As New EHE08.Fluencia
            FF.MostrarPantalla()
            ' The creep value written to t_fl is used by Calc_M only when long-term loads are
            ' selected.
            Dim FL As Double = FF.CalcularFluencia(0, 0, 0, 0)
            t_fl.Text = Format(FL, "")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub P_Fck_Click(sender As Object, e As EventArgs) Handles P_Fck.Click, TSB_Material.Click
        Try
            Me.EHE_Mat.MostrarPantallaEditar()
            ' Only the fck label is refreshed; the other results change on the next Calcular (F5
            ' or toolbar).
            P_Fck.Text = CStr(Me.EHE_Mat.Hormigon.fck_Nmm2)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Helper whose decimal-comma key handling is attached in Load.
    ''' </summary>
    Private _Eventos As New MITEVEX.Form.__Eventos
    Private Sub FInerciaFisurada_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Errors are ignored so that closing can never be blocked.
            z_Seccion.MostrarArmado = _MostrarArmado
        Catch
        End Try

    End Sub

    Private Sub FInerciaFisurada_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Calcular()
            End Select
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: the material must exist before Calcular, because Calc_M reads its concrete
    ''' and steel.
    ''' </summary>
    Private Sub FInerciaFisurada_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            '—————————————————————————————————————————————————————————
            ' CORRIGE COMAS EN KEYPRESS
            '—————————————————————————————————————————————————————————
            _Eventos.KeyPress_CorrigeComa(Me, False)

            '—————————————————————————————————————————————————————————
            ' INICIALIZAR VARIABLES
            '—————————————————————————————————————————————————————————
            If z_Seccion Is Nothing Then
                ' Without a section nothing can be shown, so the form closes at once.
                Me.Close()
                Exit Sub
            End If

            _MostrarArmado = z_Seccion.MostrarArmado
            z_Seccion.MostrarArmado = True


            ' A new material is created on every load, replacing any EHE_Mat the caller may have
            ' assigned.
            Me.EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.EHE08)

            '—————————————————————————————————————————————————————————
            ' RELLENAR DATOS SECCION
            '—————————————————————————————————————————————————————————
            RellenaDatosSeccion()
            P_Fck.Text = CStr(Me.EHE_Mat.Hormigon.fck_Nmm2)

            Calcular()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows I1 and A as raw text; the next Calcular overwrites these labels with the formatted
    ''' metre-based values. Errors are swallowed.
    ''' </summary>
    Private Function RellenaDatosSeccion() As Boolean
        Try
            LInerciaBruta.Text = z_Seccion.I1.ToString
            LAreaBruta.Text = z_Seccion.A.ToString
        Catch
        End Try
    End Function

#Region "PICT SECCION"
    ''' <summary>
    ''' Draws the cracked section once one exists, otherwise the gross section.
    ''' </summary>
    Private Sub p2_Paint(sender As Object, e As PaintEventArgs) Handles PictSeccion.Paint

        Try
            Dim vista As __Vista = Nothing
            If _SeccionFisurada Is Nothing Then
                z_Seccion.Centrar(e.Graphics, vista)
                z_Seccion.DibujarSeccion(e.Graphics, 1, vista, z_TipoElemento, True, 0)
            Else
                _SeccionFisurada.Centrar(e.Graphics, vista)
                _SeccionFisurada.DibujarSeccion(e.Graphics, 1, vista, z_TipoElemento, True, 0)
            End If
        Catch
        End Try
    End Sub
#End Region

#Region "BARRA"
    Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
        Calcular()
    End Sub
    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        Imprimir()
    End Sub
    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Double-clicking the drawing also opens the section editor; labels are refreshed but results
    ''' are not recalculated.
    ''' </summary>
    Private Sub TSB_Seccion_Click(sender As Object, e As EventArgs) Handles TSB_Seccion.Click, PictSeccion.DoubleClick
        Try
            z_Seccion.PantallaEditar(Nothing, False, False)
            RellenaDatosSeccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the same section editor as the section button.
    ''' </summary>
    Private Sub TSB_Armado_Click(sender As Object, e As EventArgs) Handles TSB_Armado.Click
        Try
            z_Seccion.PantallaEditar(Nothing, False, False)
            RellenaDatosSeccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Hides the concrete-only groups; unchecking also clears C_Compuesta, so no axial term enters
    ''' Calcular and no axial line is printed.
    ''' </summary>
    Private Sub ChEsHormigonArmado_CheckedChanged(sender As Object, e As EventArgs) Handles ChEsHormigonArmado.CheckedChanged
        Try
            Dim v As Boolean = ChEsHormigonArmado.Checked

            GrMateriales.Visible = v
            C_Compuesta.Visible = v
            If v = False Then C_Compuesta.Checked = False
            GrTipoCargas.Visible = v
            GrFlechas.Visible = v

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
