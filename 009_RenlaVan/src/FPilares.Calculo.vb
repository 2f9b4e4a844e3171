' Sizes and checks a rectangular reinforced-concrete column for nine pairs of axial load and
' moment read from the form's boxes. Dimensiona, run by F5, grows the section in fixed steps until
' Calcula_Pandeo accepts the slenderness. It then raises the perimeter steel through As_minima and
' Aumenta_Area until the minimum area is met, and asks CalculaPilar whether every pair lies inside
' the section's ultimate capacity, adding steel or size again on failure. These steps share
' Seccion and the form-level arrays Axiles, Momentos and Md, which Calcula_Pandeo fills before
' CalculaPilar reads it. ComprobarArmaduraActual runs the same two checks on the sizes and bars
' typed by the user, and printing goes ahead only when it succeeds.
Imports System.Linq
Imports SelraTra
Imports TallaVik
Imports BelreMex
Imports JaldaFen
Imports MITEVEX
Imports SW.Dibujo
Imports SW.FicherosITER

Partial Friend Class FPilares
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' F5 is the only key acted on; it starts the full sizing procedure.
	''' </summary>
	Private Sub FPilares_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Try
            Select Case KeyCode
            Case System.Windows.Forms.Keys.F5
                Call Dimensiona()
        End Select
		Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

    Private Sub FPilares_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try

            ' Load builds the objects every later method uses: a single 0.3 × 0.3 m rectangular
            ' section with a reinforced-concrete material in kN and m, kept in Seccion for the
            ' life of the form.
            EHE_P = New EHE_Pandeo


            Secciones = New JaldaFen.ColSecciones(gl_OmitirHA)
            Seccion = Secciones.NuevaSeccionRectangular(0.3, 0.3)
            Secc = 1
            Dim Material As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.EHE08)

            Secciones.Materiales.Add(Material, "")
            Seccion.Material = Material

            Call PonMaterial(Material, BHormigon, BAcero, LFcd, LFyd, _Situacion)
            BelreMex.EHE08.RellenaComboTiposSituacion(CoSituacion)
            CoSituacion.SelectedIndex = 0

            ' Starting values for the boxes: 12 for the main bars, 8 for stirrups, 0.3 m width and
            ' depth, a 0.05 m step and two bars per side.
            CoDiametroC.Text = "12"
            CoDiametroCercos.Text = "8"

            t_ancho_ini.Text = Format(0.3, "")
            t_canto_ini.Text = Format(0.3, "")
            t_incr.Text = Format(0.05, "")

            t_nrd_0.Text = "2"
            t_nrd_1.Text = "2"


		Catch ex As Exception
            MsgBox(ex.ToString)
		End Try
	End Sub
	
    ''' <summary>
    ''' Returns the larger of a geometric minimum and the largest axial load divided by the steel's
    ''' fycd. Widths arrive in cm, so a 30 × 30 section with TPM 8 gives 8·900/1000 = 7.2. On an
    ''' exception the message is shown and 0 is returned.
    ''' </summary>
    Private Function As_minima(ByRef SAncho_cm As Double, ByRef SCanto_cm As Double, _
                                ByRef TPM As Double, ByVal Nmax_Ud As Double) As Double
		Dim As_min As Double
		Dim Azul As Double
        Try


            As_min = TPM * SAncho_cm * SCanto_cm / 1000


            'comprueba compresiones
            Azul = CType(Seccion.Material.AceroPasivo, BelreMex.EHE08.Acero).fycd(BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion)) / gl_g * 100
            Dim NNUdcm2 As Double

            ' With OUds_0 checked, the gl_g factors here and in Azul cancel, so Nmax 1000 and fycd
            ' 400 give 2.5. Unchecked, the result works out to Nmax·gl_g/fycd.
            If OUds_0.Checked Then NNUdcm2 = Nmax_Ud * 100 / gl_g Else NNUdcm2 = Nmax_Ud * 100

            Dim AsminimaComp As Double = NNUdcm2 / Azul

            If AsminimaComp > As_min Then As_min = AsminimaComp

            As_minima = As_min
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

	End Function
	
	''' <summary>
	''' Builds the section from the width and depth boxes in metres and the typed bar counts.
	''' Vertices 1 and 3 take t_nrd_1 and vertices 2 and 4 take t_nrd_0, the same alternation
	''' CalculaPilar uses with n1 and n0.
	''' </summary>
	Private Sub Asignar_Prop_Seccion()
		Try
			TipoSeccion = 1
			
			Dim SAncho As Double = t_ancho.Text.A_Double(False)
			Dim SCanto As Double = t_canto.Text.A_Double(False)
			Call DatosSeccionRectangular(Seccion, SAncho, SCanto)
			
            'con esto salen las barras en el perimetro
			Seccion.ColContornos(1).MostrarArmado = True
            Seccion.ColContornos(1).HayArmadoPerimetral = True
            Seccion.ColContornos(1).ColVertices(1).numeroRedondosArmadoPerimetral = t_nrd_1.Text.A_Integer(False)
            Seccion.ColContornos(1).ColVertices(2).numeroRedondosArmadoPerimetral = t_nrd_0.Text.A_Integer(False)
            Seccion.ColContornos(1).ColVertices(3).numeroRedondosArmadoPerimetral = t_nrd_1.Text.A_Integer(False)
            Seccion.ColContornos(1).ColVertices(4).numeroRedondosArmadoPerimetral = t_nrd_0.Text.A_Integer(False)
            ' Bar distances are recomputed after the counts change so they match the new layout.
            Seccion.CalculaDistanciasArmaduras_m(0, 0, 0, 0, 0)

            P1.Invalidate()
		Catch ex As Exception
            MsgBox(ex.ToString)
		End Try
	End Sub
	
	
	'aumenta el area de acero por cada lado y en funcion de la cuantia existente
    Private Function Aumenta_Area(ByRef n0 As Integer, ByRef n1 As Integer, ByRef SDiam As Double, ByRef B As Double, _
                                  ByRef H As Double, ByRef SDiam1 As Double) As Boolean
        ' Makes one step up in steel, in a fixed order: first one more width bar while n0 is under
        ' B/7, then one more depth bar while n1 is under H/14, then the next listed diameter up to
        ' SDiam1, or SDiam1 itself if none is listed. With B and H in cm, a 30 × 30 section allows
        ' CInt(4.29) = 4 width bars and CInt(2.14) = 2 depth bars. False means either no step was
        ' left or the step passed the ceiling below; in the second case n0, n1 and SDiam are put
        ' back.
        Try
            'n0 ancho
            'n1 canto
            'retorna si todavia hay capacidad resistente de la seccion
            Dim ExisteAcero As Boolean

            Dim NBarras0max As Integer = CType(B / 7, Integer)
            Dim NBarras1max As Integer = CType(H / 14, Integer)

            Dim NBarrasIni0 As Integer = n0
            Dim NBarrasIni1 As Integer = n1
            Dim DiamIni As Integer = SDiam
            Dim DiamAnterior As Boolean
            'area hormigonada
            Dim AH As Double = B * H
            ' Ceiling on the bar area: the concrete design strength times the gross area, divided
            ' by the steel's fycd.
            Dim AceroNecesario As Double = Seccion.Material.Hormigon.fcd_Nmm2(_Situacion) * AH / CType(Seccion.Material.AceroPasivo, BelreMex.EHE08.Acero).fycd(_Situacion)
            If n0 < NBarras0max Then
                'aumenta por ancho
                n0 = n0 + 1
                ExisteAcero = True
            ElseIf n1 < NBarras1max Then
                'aumenta por canto
                n1 = n1 + 1
                ExisteAcero = True
            ElseIf SDiam < SDiam1 Then
                'aumenta por diametro
                For i As Integer = 0 To UBound(RedondosDisponibles)
                    'comprueba que el arranque es mayor que la situación anterior
                    If RedondosDisponibles(i) > SDiam And RedondosDisponibles(i) <= SDiam1 Then
                        ' The first qualifying entry is taken, so with the list in ascending order
                        ' the diameter moves one size at a time.
                        SDiam = RedondosDisponibles(i)
                        DiamAnterior = True
                        Exit For  'sale por el primero que encuentra
                    End If
                Next
                If Not DiamAnterior Then 'es decir que el anterior no ha aumentado
                    SDiam = SDiam1
                End If
                ExisteAcero = True
            Else
                ExisteAcero = False
            End If
            'calcula el area de acero en cada situacion
            Dim A_t As Double = Math.PI * ((SDiam / 10) ^ 2) / 4
            ' Corner bars are shared by two sides, so n0 = 3 and n1 = 2 give 2·3 + 2·2 − 4 = 6
            ' bars.
            A_t = A_t * (2 * n0 + 2 * n1 - 4)
            If A_t > AceroNecesario Then
                n0 = NBarrasIni0
                n1 = NBarrasIni1
                SDiam = DiamIni
                ExisteAcero = False
            End If
            Aumenta_Area = ExisteAcero
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
	End Function
	
	''' <summary>
	''' Grows one side by SInc in cm, normally the depth, but the width when depth over width would
	''' exceed SRelac. With a 30 × 30 section, a step of 5 and a ratio of 1.5, the depth goes to 35,
	''' 40 and 45. The next step would make 50/30 = 1.67, so the width goes to 35 instead. Both
	''' sizes return through ByRef and Seccion is rebuilt in metres.
	''' </summary>
	Private Sub aumenta_seccion(ByRef SAncho As Double, ByRef SCanto As Double, ByRef SInc As Double, ByRef SRelac As Double)
		
		' With a zero width the ratio below is undefined, so the sizes are returned unchanged.
		If SAncho = 0 Then
			MsgBox("El ancho es cero ????")
            Exit Sub
		End If
		
		'rectangular
		If (SCanto + SInc) / SAncho > SRelac Then
			SAncho = SAncho + SInc
		Else
			SCanto = SCanto + SInc
		End If
		
		Call DatosSeccionRectangular(Seccion, SAncho / 100, SCanto / 100)
	End Sub
	
	
	''' <summary>
	''' Checks the user's own design. It reads the bar counts, diameter and sizes in metres, reloads
	''' all nine pairs, runs the buckling step to fill Md, then the strength check. It returns True
	''' only when CalculaPilar passes. A failed buckling check only warns and the strength check
	''' still runs. Any exception, such as non-numeric bar counts in the conversion to Short, is
	''' shown and leaves False.
	''' </summary>
	Private Function ComprobarArmaduraActual() As Boolean
        Dim NBarrasCanto, NBarrasAncho As Integer
        Dim Diam_mm As Double
        Dim SAncho, SCanto As Double

        Try
            NBarrasAncho = CType(t_nrd_0.Text, Short)
            NBarrasCanto = CType(t_nrd_1.Text, Short)

            Diam_mm = CoDiametroC.Text.A_Double(False)
            SAncho = t_ancho.Text.A_Double(False)
            SCanto = t_canto.Text.A_Double(False)
            Call DatosSeccionRectangular(Seccion, SAncho, SCanto)

            ' The control arrays let the nine boxes be read by index, in the same order as Axiles
            ' and Momentos.
            Dim TAxiles() As Control = {t_axil_0, t_axil_1, t_axil_2, t_axil_3, t_axil_4, t_axil_5, t_axil_6, t_axil_7, t_axil_8}
            Dim TMomentos() As Control = {t_mom_0, t_mom_1, t_mom_2, t_mom_3, t_mom_4, t_mom_5, t_mom_6, t_mom_7, t_mom_8}
            For k As Integer = 0 To 8
                Axiles(k) = TAxiles(k).Text.A_Double(False)
                Momentos(k) = TMomentos(k).Text.A_Double(False)
            Next

            If Calcula_Pandeo(SAncho, SCanto) = False Then
                MsgBox("El pandeo debe de ser comprobado por método general. Aumente dimensiones del pilar.")
            End If
            'actualiza la armadura en la seccion
            If CalculaPilar(NBarrasAncho, NBarrasCanto, Diam_mm) = True Then
                LInformacion.Text = "Dimensionamiento CORRECTO"
                ComprobarArmaduraActual = True
                'valida
            Else
                LInformacion.Text = "MAL DIMENSIONADO"
                MsgBox("Mal dimensionado")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Printing waits for the current reinforcement to pass, and that check also refreshes the OK
    ''' labels and Md.
    ''' </summary>
    Private Sub TSB_Imprimir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TSB_Imprimir.Click
        If ComprobarArmaduraActual() = True Then
            Call Imprime()
        End If

    End Sub


    Private Sub TSB_Cerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Loads the buckling helper with the area, the inertia b·h³/12 about the depth, the depth, and
    ''' the length and factor from t_l and t_alfa. It then reads the slenderness and fills Md for
    ''' the nine pairs. Sizes come in metres. A slenderness above 100 or an exception returns False,
    ''' which Dimensiona answers by enlarging the section.
    ''' </summary>
    Private Function Calcula_Pandeo(ByRef Ancho As Double, ByRef Canto As Double) As Boolean
        Dim i As Integer
        Dim e1, em, sr As Double
        Dim Esbeltez, ExcTotal As Double

        Try
            EHE_P.ey = CType(Seccion.Material.AceroPasivo, BelreMex.EHE08.Acero).ey(_Situacion)

            EHE_P.AsignaVariables(Ancho * Canto, Ancho * Canto ^ 3 / 12, Canto, _
                               t_l.Text.A_Double(False), t_alfa.Text.A_Double(False), 0, 0, 0, 0)


            ' Calcular el método aproximado
            em = EHE_P.DimeExcAdicionalMetAproximado(False, 0, 0, 0, Esbeltez, 0, 0, False)

            '-- Considero el medio con arriostramientos
            Select Case Esbeltez
                Case Is > 100
                    Return False
                ' Below 35 the input moments are shown and checked unchanged, with no second-order
                ' increase.
                Case Is < 35
                    For i = 0 To 8
                        Md(i) = Math.Abs(Momentos(i))
                    Next
                    l_md_0.Text = t_mom_0.Text
                    l_md_1.Text = t_mom_1.Text
                    l_md_2.Text = t_mom_2.Text
                    l_md_3.Text = t_mom_3.Text
                    l_md_4.Text = t_mom_4.Text
                    l_md_5.Text = t_mom_5.Text
                    l_md_6.Text = t_mom_6.Text
                    l_md_7.Text = t_mom_7.Text
                    l_md_8.Text = t_mom_8.Text
                    Return True
            End Select

            ' Between 35 and 100, each pair is redone with its own first-order eccentricity |M/N|
            ' at both ends, and the total eccentricity returned times the axial load becomes the
            ' design moment. For example, M 50 and N 1000 give e1 = 0.05, and an ExcTotal of 0.07
            ' gives 70.
            For i = 0 To 8
                If Axiles(i) <> 0 Then
                    'calcula la excentricidad en el pilar
                    e1 = Math.Abs(Momentos(i) / Axiles(i))
                    EHE_P.AsignaVariables(Ancho * Canto, Ancho * Canto ^ 3 / 12, Canto, _
                                                    t_l.Text.A_Double(False), t_alfa.Text.A_Double(False), e1, e1, 0, 0)

                    em = EHE_P.DimeExcAdicionalMetAproximado(False, 0, 0, 0, 0, 0, ExcTotal, False)

                    sr = ExcTotal * Axiles(i)
                Else
                    ' With no axial load no eccentricity can be formed, so the moment's magnitude
                    ' is kept.
                    sr = Math.Abs(Momentos(i))
                End If

                ' Here the label shows sr with two decimals, whereas the branch below 35 copies
                ' the typed text with its sign.
                Select Case i
                    Case 0
                        l_md_0.Text = Format(sr, "0.00")
                    Case 1
                        l_md_1.Text = Format(sr, "0.00")
                    Case 2
                        l_md_2.Text = Format(sr, "0.00")
                    Case 3
                        l_md_3.Text = Format(sr, "0.00")
                    Case 4
                        l_md_4.Text = Format(sr, "0.00")
                    Case 5
                        l_md_5.Text = Format(sr, "0.00")
                    Case 6
                        l_md_6.Text = Format(sr, "0.00")
                    Case 7
                        l_md_7.Text = Format(sr, "0.00")
                    Case 8
                        l_md_8.Text = Format(sr, "0.00")
                End Select
                'vuelve a asignar tras el cambio de criterio a parir de mayorar todo el momento
                'por la esbeltez.
                Md(i) = sr
            Next

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Checks n0 bars per width side, n1 per depth side and the given diameter against the nine
    ''' pairs, writing OK or MAL in black or red beside each. For each pair it moves the
    ''' neutral-axis depth upward, builds the ultimate strain plane at each depth, and has ELU
    ''' compute the axial force and moment resisted. At the first depth whose axial force exceeds
    ''' Nt, the resisting moment is the mean of that moment and the previous one. The result starts
    ''' True and turns False on any failing pair.
    ''' </summary>
    Private Function CalculaPilar(ByRef n0 As Integer, ByRef n1 As Integer, _
                                    ByVal Diam_mm As Double) As Boolean

        Dim YSup As Double
        Dim YInf As Double
        Dim Mm As Double
        Dim XIzq As Double
        Dim XDer As Double
        Dim DefFN As Double
        Dim CantoMaxCM As Double
        Dim AnchoMaxCM As Double
        Dim DistCdgCM As Double
        Dim CantoUtilCM As Double
        Dim Nt As Double
        Dim Mt As Double
        Dim Encontrado As Boolean
        Dim Xcm As Double
        Dim SMu As Double

        CalculaPilar = True

        ' Heights are turned from metres into cm for the depth sweep.
        CantoMaxCM = Seccion.CantoMax(YSup, YInf, 0) * 100
        AnchoMaxCM = Seccion.AnchoMax(XIzq, XDer, 0) * 100
        DistCdgCM = (Seccion.VG - YInf) * 100
        Dim AnguloEje As Double = 0
        ' Cover is typed in cm and set on the contour as the mechanical cover.
        Dim RecubCM As Double = t_recub.Text.A_Double(False)

        'armadura perimetral de la seccion
        Seccion.ColContornos(1).HayArmadoPerimetral = True
        ' Same vertex alternation as Asignar_Prop_Seccion: vertices 1 and 3 carry n1, vertices 2
        ' and 4 carry n0.
        Seccion.ColContornos(1).ColVertices(1).numeroRedondosArmadoPerimetral = n1
        Seccion.ColContornos(1).ColVertices(2).numeroRedondosArmadoPerimetral = n0
        Seccion.ColContornos(1).ColVertices(3).numeroRedondosArmadoPerimetral = n1
        Seccion.ColContornos(1).ColVertices(4).numeroRedondosArmadoPerimetral = n0
        Seccion.ColContornos(1).ArmaduraPerimetralDiametro_mm = Diam_mm
        Seccion.ColContornos(1).ArmaduraPerimetralRecubrimientoMecanico_cm = RecubCM
        CantoUtilCM = CantoMaxCM - RecubCM

        ' Distances must be recomputed after the count, diameter and cover change, before ELU is
        ' given the section.
        Seccion.CalculaDistanciasArmaduras_m(0, 0, 0, 0, 0)
        Dim CalculoELU As New JaldaFen.ELU()
        CalculoELU.AsignaDatos(Seccion, 0, 100, _Situacion)

        For k As Integer = 0 To 8
            Nt = Axiles(k)
            ' Md is written by Calcula_Pandeo, so that must run before this check; Axiles holds
            ' the values last read from the boxes, in Dimensiona or ComprobarArmaduraActual.
            Mt = Md(k)
            Encontrado = False
            Dim LabelOk As Label = Nothing
            Select Case k
                Case 0
                    LabelOk = l_ok_0
                Case 1
                    LabelOk = l_ok_1
                Case 2
                    LabelOk = l_ok_2
                Case 3
                    LabelOk = l_ok_3
                Case 4
                    LabelOk = l_ok_4
                Case 5
                    LabelOk = l_ok_5
                Case 6
                    LabelOk = l_ok_6
                Case 7
                    LabelOk = l_ok_7
                Case 8
                    LabelOk = l_ok_8
                Case Else
                    MsgBox("Indice incorrecto")
                    Exit For
            End Select

            Dim Curv As Double
            ' One plane object is reused, and only its curvature and neutral-axis depth change at
            ' each trial depth.
            Dim Plano As JaldaFen.ClPlanoDeformacion = Seccion.PlanoDeformacionUltimo(0, 0, 0, 0, 0, 0, 0, 0)
            ' A pair with zero axial load and zero moment passes without a sweep.
            If Nt <> 0 Or Mt <> 0 Then
                Dim Acciones As JaldaFen.ELU.AccionesNormales = Nothing
                'recorre la profundidad de la fibra neutra hasta superar el axil de calculo
                Do
                    ' The sweep uses 50 cm steps well outside the section, then 1 cm steps from
                    ' −10 to 10 cm past the maximum depth, then 50 cm steps again up to 1000. Mm
                    ' carries the previous point's moment across all three loops.
                    For Xcm = -1000 To -10 Step 50
                        Curv = Seccion.CurvaturaUltima_m(0, 0, Xcm / 100, DefFN, 0, 0, 0, 0)
                        Plano.CambiarCurvatura_XFN(Xcm / 100, Curv, DefFN)
                        CalculoELU.CalculaNuMu(OUds_0.Checked, Plano, AnguloEje, Acciones, False, 0, 0, Nothing, 0, 0, 0, 0, False, Nothing)
                        ' The test is strictly greater than, so an equal axial force keeps the
                        ' sweep going.
                        If Acciones.N > Nt Then
                            Encontrado = True
                            Exit Do
                        End If
                        Mm = Acciones.M_y
                    Next
                    For Xcm = -10 To CantoMaxCM + 10
                        Curv = Seccion.CurvaturaUltima_m(0, 0, Xcm / 100, DefFN, 0, 0, 0, 0)
                        Plano.CambiarCurvatura_XFN(Xcm / 100, Curv, DefFN)
                        CalculoELU.CalculaNuMu(OUds_0.Checked, Plano, AnguloEje, Acciones, False, 0, 0, Nothing, 0, 0, 0, 0, False, Nothing)
                        If Acciones.N > Nt Then
                            Encontrado = True
                            Exit Do
                        End If
                        Mm = Acciones.M_y
                    Next
                    For Xcm = CantoMaxCM + 10 To 1000 Step 50
                        Curv = Seccion.CurvaturaUltima_m(0, 0, Xcm / 100, DefFN, 0, 0, 0, 0)
                        Plano.CambiarCurvatura_XFN(Xcm / 100, Curv, DefFN)
                        CalculoELU.CalculaNuMu(OUds_0.Checked, Plano, AnguloEje, Acciones, False, 0, 0, Nothing, 0, 0, 0, 0, False, Nothing)
                        If Acciones.N > Nt Then
                            Encontrado = True
                            Exit Do
                        End If
                        Mm = Acciones.M_y
                    Next
                    ' Reaching this line means no depth up to 1000 cm exceeded Nt, so Encontrado
                    ' stays False and the pair fails.
                    Exit Do
                Loop

                ' A crossing at the very first depth has no previous point to average with, so it
                ' counts as not found.
                If Xcm = -1000 Then Encontrado = False
                If Encontrado Then
                    ' For example, if N is 950 at Xcm 20 and 1010 at Xcm 21 with Nt 1000, SMu is
                    ' the mean of M_y at those two depths.
                    SMu = (Acciones.M_y + Mm) / 2
                    ' The resisting moment must strictly exceed the design moment taken from Md.
                    If SMu > Mt Then
                        LabelOk.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
                        LabelOk.Text = "OK"
                    Else
                        LabelOk.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                        LabelOk.Text = "MAL"
                        CalculaPilar = False
                    End If
                Else
                    LabelOk.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                    LabelOk.Text = "MAL"
                    CalculaPilar = False
                End If
            Else
                LabelOk.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
                LabelOk.Text = "OK"
            End If
        Next

    End Function

    Private Sub Dimensiona()
        Dim NmaxUd As Double
        Dim i As Integer
        Dim Cuantia, SAncho, SCanto, SInc, SRelac, SDiamMax, SDiamIni, SDiam As Double
        Dim NBarras0, NBarras1 As Integer
        Dim AsMin, AreaBarra, AreaTotal As Double
        Dim Iteraciones As Integer

        Try
            ' The pairs are stored first because Calcula_Pandeo and CalculaPilar read Axiles and
            ' Momentos, not the boxes.
            Axiles(0) = t_axil_0.Text.A_Double(False)
            Axiles(1) = t_axil_1.Text.A_Double(False)
            Axiles(2) = t_axil_2.Text.A_Double(False)
            Axiles(3) = t_axil_3.Text.A_Double(False)
            Axiles(4) = t_axil_4.Text.A_Double(False)
            Axiles(5) = t_axil_5.Text.A_Double(False)
            Axiles(6) = t_axil_6.Text.A_Double(False)
            Axiles(7) = t_axil_7.Text.A_Double(False)
            Axiles(8) = t_axil_8.Text.A_Double(False)
            Momentos(0) = t_mom_0.Text.A_Double(False)
            Momentos(1) = t_mom_1.Text.A_Double(False)
            Momentos(2) = t_mom_2.Text.A_Double(False)
            Momentos(3) = t_mom_3.Text.A_Double(False)
            Momentos(4) = t_mom_4.Text.A_Double(False)
            Momentos(5) = t_mom_5.Text.A_Double(False)
            Momentos(6) = t_mom_6.Text.A_Double(False)
            Momentos(7) = t_mom_7.Text.A_Double(False)
            Momentos(8) = t_mom_8.Text.A_Double(False)
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim DiamCercos, SepCercos As Integer
            Dim TipoElem As BelreMex.EHE08.TipoElemento = BelreMex.EHE08.TipoElemento.Pilar
            l_sep.Text = ""
            ' The geometric minimum ratio for the steel's fyk is doubled before As_minima uses it.
            Cuantia = JaldaFen.EHE08.ArmaduraMinima.CuantiaMinimaGeometricaCompresion(TipoElem, CType(Seccion.Material.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2) * 2
            'dimensiones en cm
            SAncho = t_ancho_ini.Text.A_Double(False) * 100
            ' From here on sizes are held in cm, and every call that builds the section divides
            ' them by 100 to give metres.
            SCanto = t_canto_ini.Text.A_Double(False) * 100
            Call DatosSeccionRectangular(Seccion, SAncho / 100, SCanto / 100)
            SInc = t_incr.Text.A_Double(False) * 100
            SRelac = t_relac.Text.A_Double(False)
            SDiamIni = t_diam_0.Text.A_Double(False)
            SDiamMax = t_diam_1.Text.A_Double(False)
            SDiam = t_diam_0.Text.A_Double(False)
            NBarras0 = 2
            NBarras1 = 2

            'axil maximo de todas las hipotesis
            NmaxUd = 0
            ' The maximum starts at 0, so only positive axial loads raise it; with none, As_minima
            ' falls back to the geometric minimum.
            For i = 0 To 8
                NmaxUd = Math.Max(NmaxUd, Axiles(i))
            Next

            Do
                'aumenta la seccion hasta que cumpla el pandeo
                Do While Not Calcula_Pandeo(SAncho / 100, SCanto / 100)
                    Call aumenta_seccion(SAncho, SCanto, SInc, SRelac)
                    ' Each enlargement restarts the steel at the initial diameter and two bars per
                    ' side, or three on a side longer than 30 cm.
                    SDiam = SDiamIni
                    NBarras0 = 2
                    NBarras1 = 2
                    If SAncho > 30 Then NBarras0 = 3
                    If SCanto > 30 Then NBarras1 = 3
                Loop

                'armadura minima
                Do
                    ' AsMin is recomputed on every pass because enlarging the section raises its
                    ' geometric part.
                    AsMin = As_minima(SAncho, SCanto, Cuantia, NmaxUd)
                    AreaBarra = Math.PI * (SDiam / 10) ^ 2 / 4
                    AreaTotal = (2 * NBarras0 + 2 * NBarras1 - 4) * AreaBarra
                    If AreaTotal < AsMin Then
                        If Not Aumenta_Area(NBarras0, NBarras1, SDiam, SAncho, SCanto, SDiamMax) Then
                            Call aumenta_seccion(SAncho, SCanto, SInc, SRelac)
                            SDiam = SDiamIni
                            NBarras0 = 2
                            NBarras1 = 2
                            If SAncho > 30 Then NBarras0 = 3
                            If SCanto > 30 Then NBarras1 = 3
                        End If
                    Else
                        Exit Do
                    End If
                Loop

                ' On failure, one step of steel is added, or the section is enlarged when
                ' Aumenta_Area has none left, and the outer loop repeats the buckling check.
                If Not CalculaPilar(NBarras0, NBarras1, SDiam) Then
                    If Not Aumenta_Area(NBarras0, NBarras1, SDiam, SAncho, SCanto, SDiamMax) Then
                        Call aumenta_seccion(SAncho, SCanto, SInc, SRelac)
                        SDiam = SDiamIni
                        NBarras0 = 2
                        NBarras1 = 2
                        If SAncho > 30 Then NBarras0 = 3
                        If SCanto > 30 Then NBarras1 = 3
                    End If
                Else
                    ' On success the sizes go back in metres, with the bar layout, so
                    ' ComprobarArmaduraActual can recheck the same design.
                    t_ancho.Text = ""
                    t_ancho.Text = Format(SAncho / 100, "")
                    t_canto.Text = Format(SCanto / 100, "")
                    t_nrd_0.Text = Format(NBarras0, "")
                    t_nrd_1.Text = Format(NBarras1, "")
                    CoDiametroC.Text = Format(SDiam, "")
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgBox("Dimensionado")
                    Exit Do
                End If

                Iteraciones = Iteraciones + 1
                LInfo.Text = "Iteración " & Iteraciones
                LInfo.Refresh()
                ' After 2000 rounds the sub leaves without filling results or stirrups; Finally
                ' still restores the cursor.
                If Iteraciones > 2000 Then Exit Sub
            Loop

            Call Rellena_As()

            'diametro de los cercos
            DiamCercos = CInt(SDiam / 4)
            ' The stirrup diameter is a quarter of the bar diameter, at least t_diam_2, rounded up
            ' to the next of 4, 6, 8, 10, 12, 16 or 20; a value over 20 is left as it is. For
            ' example, 20/4 = 5 becomes 6, while CInt rounds half to even, so 10/4 = 2.5 gives 2
            ' and then 4.
            DiamCercos = Math.Max(DiamCercos, t_diam_2.Text.A_Integer(False))
            Select Case DiamCercos
                Case Is <= 4
                    DiamCercos = 4
                Case Is <= 6
                    DiamCercos = 6
                Case Is <= 8
                    DiamCercos = 8
                Case Is <= 10
                    DiamCercos = 10
                Case Is <= 12
                    DiamCercos = 12
                Case Is <= 16
                    DiamCercos = 16
                Case Is <= 20
                    DiamCercos = 20
            End Select
            CoDiametroCercos.Text = Format(DiamCercos, "")

            'separacion de los cercos
            SepCercos = CInt(15 * SDiam / 10)
            ' The spacing in cm is 15 bar diameters (mm/10), capped by each side less 6 cm: a 16
            ' mm bar in a 30 × 30 section gives min(24, 24, 24) = 24.
            SepCercos = Math.Min(SepCercos, CInt(SAncho - 6))
            SepCercos = Math.Min(SepCercos, CInt(SCanto - 6))
            l_sep.Text = Format(SepCercos, "")
            LInfo.Text = ""
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
