' A form for sizing a short bracket. It reads design loads, geometry, bearing plate size and the
' strut angle, then uses the EHE08 library routines to compute tie forces, reinforcement areas and
' bearing stresses, and shows them in labels. Edits set off chained updates: choosing an angle
' option writes the cotangent label, whose change recomputes the minimum depth, and writing an
' area label recomputes the bar count. Calcular, started by F5 or the toolbar, reads every input
' fresh; printing calls it first and then copies label texts into the report. EHE_Mat holds the
' materials used by the calculation, the material labels and the report.
Imports VB = Microsoft.VisualBasic
Imports TallaVik
Imports SW.Util
Imports SW.Form.__Eventos
Public Class FMensulaCorta

	''' <summary>
	''' Public so the caller can supply materials before the form is shown. If it is still Nothing
	''' when the form loads, a default is created.
	''' </summary>
	Public EHE_Mat As BelreMex.CMaterial

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Returns the cotangent of the strut angle: 1.4, 1.0 or 0.6 for the first three options, or a
	''' value from the degrees typed in TTeta. It also writes the cotangent and angle labels. For
	''' example, 1.4 gives atan(1/1.4) ≈ 35.54°. On an exception it shows the message and returns 0.
	''' </summary>
	Private Function DimeCtgTeta() As Double
		Try
			Dim Ctg_Teta, t As Double
			If o_t_0.Checked Then
				Ctg_Teta = 1.4
			ElseIf o_t_1.Checked Then 
				Ctg_Teta = 1.0#
			ElseIf o_t_2.Checked Then 
				Ctg_Teta = 0.6
			Else 
				' Converts degrees to radians. Typing 30 gives 0.5236 rad, tan ≈ 0.577 and a
				' cotangent of ≈ 1.73, shown as "1.73". An angle of 0 gives a zero tangent, and
				' the labels show "-".
				t = TTeta.Text.A_Double(False) * Math.PI / 180
				If Math.Tan(t) = 0 Then
					Ctg_Teta = 0
					LCotgTeta.Text = "-"
					LTeta.Text = "-"
					' This branch returns before the check on values above 2 below, so a typed
					' angle is checked only in Calcular.
					Return 0
				Else
					Ctg_Teta = 1 / Math.Tan(t)
					LCotgTeta.Text = Format(Ctg_Teta, "0.0#")
					LTeta.Text = TTeta.Text
					Return Ctg_Teta
				End If
			End If
			' Writing this label fires LCotgTeta_TextChanged, which recomputes the minimum depth.
			LCotgTeta.Text = Ctg_Teta
            If Ctg_Teta > 2 Then MsgBox("ERROR: Cotg(Teta) no puede ser mayor de 2")
            ' The angle shown is worked back from the cotangent. The warning does not stop the
            ' method, so a value above 2 is still returned.
            t = Math.Atan(1 / Ctg_Teta)
			LTeta.Text = Format(t * 180 / Math.PI, "0.0#")
			Return Ctg_Teta
		Catch ex As Exception
			MsgBox(ex.ToString)
			Exit Function
		End Try
	End Function

	Private Sub FMensulaCorta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Try
			Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
			Select Case KeyCode
				Case System.Windows.Forms.Keys.F5
					Calcular()
			End Select
		Catch ex As Exception
		End Try
	End Sub

    ''' <summary>
    ''' Reads all inputs again on every run, fills the result labels and returns False if either the
    ''' dimension check or the library calculation fails.
    ''' </summary>
    Private Function Calcular() As Boolean
        Try
            Dim Correcto As Boolean = True

            Dim Fvd As Double = t_fvd.Text.A_Double(False) 'kN
            Dim Fhd As Double = t_fhd.Text.A_Double(False) 'kN
            Dim a_m As Double = t_a.Text.A_Double(False) 'm
            Dim d_m As Double = t_d.Text.A_Double(False) 'm
            Dim d1_m As Double = t_d1.Text.A_Double(False) 'm
            Dim H_m As Double = t_h.Text.A_Double(False) 'm

            Dim situacion As BelreMex.EHE08.TiposSituacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion) 'Tipo de situación

            ' Both design strengths depend on the design situation chosen in the combo, so
            ' changing the situation changes the results.
            Dim fyd As Double = DirectCast(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(situacion) 'N/mm2
            Dim fcd As Double = EHE_Mat.Hormigon.fcd_Nmm2(situacion) 'N/mm2
            Dim Sup_Apoyo_cm2 As Double = TApoyoSuperficie.Text.A_Double(False) 'cm²
            Dim CtgTeta As Double = DimeCtgTeta()
            ' The user angle is checked here and not while it is typed.
            If CtgTeta > 2 Then MsgBox("ERROR: Cotg(Teta) no puede ser mayor de 2")

            'comprueba las dimensiones
            Correcto = CompruebaDimensiones(H_m, d_m, d1_m, a_m, CtgTeta)

            'calcula las armaduras
            Dim T1d, T2d, [As], Ase As Double 'kN, kN, cm2, cm2
            ' The And keeps a False from the dimension check. The labels below are filled even
            ' when the result is False.
            Correcto = Correcto And EHE08.Elementos.MensulasCortas.Calcular(H_m, d_m, d1_m, a_m, Fvd, Fhd, CtgTeta, fyd, T1d, [As], T2d, Ase)
            LFydT.Text = Format(fyd, "")
            ' Writing LAs and LAse fires their TextChanged handlers, which recount the bars.
            LT1d.Text = Format(T1d, "0.00")
            LAs.Text = Format([As], "0.00")
            LT2d.Text = Format(T2d, "0.00")
            LAse.Text = Format(Ase, "0.00")

            'Verificaciones de tensiones
            Dim Ten, TenBiela As Double 'N/mm², N/mm²
            Dim Ok_CompT, Ok_CompTenBiela As Boolean
            ' A cotangent of 0 from DimeCtgTeta gives 1/0 = infinity, and Atan of infinity is π/2,
            ' that is 90°.
            Dim Teta_rad As Double = Math.Atan(1 / CtgTeta)
            ' Takes the bearing area in cm², the load in kN and fcd in N/mm². The two stresses and
            ' the two flags are read back from the variables passed in.
            EHE08.Elementos.MensulasCortas.TensionApoyo(Sup_Apoyo_cm2, Fvd, fcd, Teta_rad, Ten, Ok_CompT, TenBiela, Ok_CompTenBiela)
            If Ok_CompT Then LCompT.Text = "OK" Else LCompT.Text = "MAL"
            If Ok_CompTenBiela Then LCompTenBiela.Text = "OK" Else LCompTenBiela.Text = "MAL"

            LTen.Text = Format(Ten, "0.00")
            LTenBiela.Text = Format(TenBiela, "0.00")


            Return Correcto

        Catch ex As Exception
            MostrarError(ex, "")
            Exit Function
        End Try
    End Function

    Private Sub f_mensula_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			' The default material is reinforced concrete in kN and m under EHE08. It must exist
			' before Calcular or the material handlers run.
			If EHE_Mat Is Nothing Then EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.EHE08)
            BelreMex.EHE08.RellenaComboTiposSituacion(CoSituacion)
            RellenaComboRedondosArmado(CoDiametroP)
			RellenaComboRedondosArmado(CoDiametroS)
			' Fills the cotangent and angle labels for the option checked at start. Through the
			' label's change handler, this also sets the minimum depth.
			DimeCtgTeta()
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	''' <summary>
	''' Passes the values of t_a and t_d to the library and shows the resulting minimum angle in
	''' degrees. It has no explicit Return, so it yields False, and callers ignore the result.
	''' </summary>
	Private Function PonTetaMinimo() As Boolean
		Try        
            Dim h As Double = t_a.Text.A_Double(False) 'm   
            Dim d As Double = t_d.Text.A_Double(False) 'm
			Dim TetaMin As Double = EHE08.Elementos.MensulasCortas.DimeTetaMinimo_rad(h, d)
			LTetaPrevisto.Text = Format(TetaMin * 180 / Math.PI, "0.0#")
		Catch ex As Exception
			MostrarError(ex, "")
			Exit Function
		End Try
	End Function

	Private Function PonDMinimo() As Boolean
		Try
			Dim a As Double = t_a.Text.A_Double(False) 'm
			' Example: a = 0.3 with a cotangent of 1.4 gives 0.42 / 0.85 ≈ 0.494, shown as "0.49".
			' It reads the cotangent from the label, so it relies on DimeCtgTeta having written
			' it.
			Dim Dmin As Double = a * LCotgTeta.Text.A_Double(False) / (0.85)
			LDmin.Text = Format(Dmin, "0.00")
			Return True
		Catch ex As Exception
			MsgBox(ex.ToString)
			Exit Function
		End Try
	End Function
	

	Private Sub t_h_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_h.KeyPress
		' Each numeric input box with a KeyPress handler hands the keystroke to the shared
		' KeyPress_CorrigeComa helper.
		KeyPress_CorrigeComa(e)
	End Sub

	Private Sub t_fvd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_fvd.KeyPress
		KeyPress_CorrigeComa(e)
	End Sub

	Private Sub BHormigon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BHormigon.Click, BAcero.Click
		Try
			'Presentar una pantalla para incluir los datos del acero y del hormigón
			EHE_Mat.MostrarPantallaEditar()
            Dim situacion As BelreMex.EHE08.TiposSituacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion) 'Tipo de situación
            ModFunciones.PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, situacion)
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' CheckedChanged fires for both the button that loses the check and the one that gains it.
	''' Only the newly checked one gets past the next test.
	''' </summary>
	Private Sub _o_t_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles o_t_0.CheckedChanged, o_t_1.CheckedChanged, o_t_2.CheckedChanged, o_t_3.CheckedChanged
		Try			
			Dim r As RadioButton = sender
			If r.Checked = False Then Exit Sub
			Dim Name As String = r.Name
			If Name = "" Then Exit Sub
			' The option index is the last character of the control name, converted implicitly to
			' Integer. "o_t_3" gives 3, the typed-angle option, which shows the angle box; any
			' other index hides it.
			Dim Indice As Integer = Name.Substring(Name.Length - 1, 1)
			Select Case Indice
				Case 3
				TTeta.Enabled = True
				TTeta.Visible = True
					LLTeta_0.Visible = True
					LLTeta_1.Visible = True
				Case Else
				TTeta.Enabled = False
				TTeta.Visible = False
					LLTeta_0.Visible = False
					LLTeta_1.Visible = False
			End Select
			DimeCtgTeta()
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub

    ''' <summary>
    ''' Refreshes the material labels each time the form regains focus, so changes made elsewhere to
    ''' EHE_Mat appear.
    ''' </summary>
    Private Sub FMensulaCorta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            Dim situacion As BelreMex.EHE08.TiposSituacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion) 'Tipo de situación
            ModFunciones.PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, situacion)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub LCotgTeta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LCotgTeta.Click
    End Sub

	Private Sub LCotgTeta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LCotgTeta.TextChanged
		Try
			PonDMinimo()
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub
	
	Private Sub t_a_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_a.KeyPress
		KeyPress_CorrigeComa(e)
	End Sub
	
	Private Sub t_d_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_d.KeyPress
		KeyPress_CorrigeComa(e)
	End Sub

	''' <summary>
	''' The distance a feeds both the minimum depth and the minimum angle, so both are recomputed.
	''' </summary>
	Private Sub t_a_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_a.TextChanged
		Try
			PonDMinimo()
			PonTetaMinimo()
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try        
	End Sub
	
	Private Sub t_d1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_d1.KeyPress
		KeyPress_CorrigeComa(e)
	End Sub
	
	Private Sub t_fhd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_fhd.KeyPress
		KeyPress_CorrigeComa(e)
	End Sub

    Private Sub TTeta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TTeta.TextChanged
        DimeCtgTeta()
    End Sub

    Private Sub TApoyoLargo_TextChanged(sender As Object, e As EventArgs) Handles TApoyoAncho.TextChanged, TApoyoLargo.TextChanged
        Try
            ' Length × width in cm gives cm², so 20 × 30 gives 600. The result goes into
            ' TApoyoSuperficie, which Calcular reads; that box can also be typed into directly.
            Dim Sup As Double = TApoyoLargo.Text.A_Double(False) * TApoyoAncho.Text.A_Double(False)
            TApoyoSuperficie.Text = Format(Sup, "") 'cm²

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub t_fvd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_fvd.GotFocus, t_fhd.GotFocus, t_a.GotFocus, t_d.GotFocus, t_d1.GotFocus, t_h.GotFocus, TTeta.GotFocus, TApoyoSuperficie.GotFocus, TApoyoLargo.GotFocus, TApoyoAncho.GotFocus
        Try
            Dim T As TextBox = sender
            ' Selects all the text so that typing replaces the old value.
            T.SelectAll()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub t_fvd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_fvd.KeyDown, t_fhd.KeyDown, t_a.KeyDown, t_d.KeyDown, t_d1.KeyDown, t_h.KeyDown, TTeta.KeyDown, TApoyoSuperficie.KeyDown, TApoyoLargo.KeyDown, TApoyoAncho.KeyDown, o_t_3.KeyDown, o_t_2.KeyDown, o_t_1.KeyDown, o_t_0.KeyDown
		Try
			If e.KeyCode = Keys.Enter Then
				' Enter moves to the next control, as Tab does.
				System.Windows.Forms.SendKeys.Send("{TAB}")
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
		Calcular()
	End Sub

	Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
		Try
            Dim Edi As SelraTra.ClassSelraTra

            Dim user As String = ""
            Dim empresa As String = ""
            Dim titulo As String = ""
            If EsDemo(user, empresa, titulo) Then
			
			End If

			' Running the calculation refreshes the labels that the report copies. A False result
			' asks the user whether to go on anyway.
			If Not Calcular() Then
                If MsgBox("Datos incorrectos. ¿Desea seguir?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            Edi = New SelraTra.ClassSelraTra
			Edi.IniciarEditor()

			System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Edi.TituloNombre = "Cálculo de ménsula corta"
            Edi.TituloDescripcion = TTitulo.Text
			Edi.PiePaginaIzquierda = "STR-Hormigón"
			Edi.PiePaginaDerecha = "www.calculos-estructurales.example"
			Edi.TituloFecha = VB.Format(VB.Now, "dd/MM/yyyy")
            Edi.ColocarMarco = True


            Dim situacion As BelreMex.EHE08.TiposSituacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion) 'Tipo de situación
            ' The material data go first, followed by the inputs, the drawing, the results and the
            ' dimension message.
            EHE_Mat.Imprimir(Edi, situacion)

            'ponemos la información de la geometria
            '****************************************************
            Edi.AgregarLinea("", Nothing)
			Edi.AgregarLinea("  DATOS:", Nothing)
			Edi.AgregarLinea("  ————————", Nothing)
			Edi.AgregarLinea("", Nothing)

			Edi.AgregarLinea("     Fvd = " & t_fvd.Text & " kN", Nothing)
			Edi.AgregarLinea("     Fhd = " & t_fhd.Text & " kN", Nothing)
			Edi.AgregarLinea("     a   = " & t_a.Text & " m", Nothing)
			Edi.AgregarLinea("     h   = " & t_h.Text & " m", Nothing)
			Edi.AgregarLinea("     d   = " & t_d.Text & " m", Nothing)
			Edi.AgregarLinea("     d1  = " & t_d1.Text & " m", Nothing)
			Edi.AgregarLinea("     Teta mínimo  = " & LTetaPrevisto.Text & "º", Nothing)
			Edi.AgregarLinea("     Longitud de apoyo   = " & TApoyoLargo.Text & " cm", Nothing)
			Edi.AgregarLinea("     Anchura de apoyo    = " & TApoyoAncho.Text & " cm", Nothing)
			Edi.AgregarLinea("     Superficie de apoyo = " & TApoyoSuperficie.Text & " cm²", Nothing)
			If o_t_0.Checked Then
				Edi.AgregarLinea("     Ménsula hormigonada monolíticamente con el pilar", Nothing)
			Else
				If o_t_1.Checked Then
					Edi.AgregarLinea("     Ménsula hormigonada sobre el pilar endurecido", Nothing)
				Else
					If o_t_2.Checked Then
						Edi.AgregarLinea("     Ménsula hormigonada sobre el pilar endurecido con rugosidad débil", Nothing)
					Else
                        Edi.AgregarLinea("     Angulo Teta introducido por el usuario.", Nothing)
					End If
				End If
			End If
			Edi.AgregarLinea("     Ángulo Teta = " & LTeta.Text & "º (Inclinación de las compresiones oblicuas)", Nothing)
			Edi.AgregarLinea("", Nothing)

			' The report gets a copy of the picture box image.
			Dim Bm As Bitmap = New Bitmap(P1.Image)
			Dim pt As Point = New Point(500, 350)
			Edi.AgregarImagen(Bm, Nothing)
			Edi.AgregarLinea("", Nothing)


			Edi.AgregarLinea("  RESULTADOS:", Nothing)
			Edi.AgregarLinea("  —————————————", Nothing)
			Edi.AgregarLinea("", Nothing)

			Edi.AgregarLinea("     fyd aplicable = " & LFyd.Text & " N/mm²", Nothing)
			Edi.AgregarLinea("     T1d           = " & LT1d.Text & " kN", Nothing)
			Edi.AgregarLinea("     T2d           = " & LT2d.Text & " kN", Nothing)
			' The bar counts come from labels that the LAs and LAse handlers keep in step with the
			' areas and chosen diameters.
			Edi.AgregarLinea("     Armadura principal   As  = " & LAs.Text & " cm² -> " & LNRedondosP.Text & "Ø" & CoDiametroP.Text, Nothing)
			Edi.AgregarLinea("     Armadura secundaria  Ase = " & LAse.Text & " cm² -> " & LNRedondosS.Text & "Ø" & CoDiametroS.Text, Nothing)
			Edi.AgregarLinea("     Comprobación compresión localizada en apoyo: Fvd/Sup.Apoyo          = " & LTen.Text & " N/mm² " & LCompT.Text, Nothing)
			Edi.AgregarLinea("     Comprobación bila inclinada bajo el apoyo:   Fvd/Sup.Apoyo/cos2Teta = " & LTenBiela.Text & " N/mm² " & LCompTenBiela.Text, Nothing)

			Edi.AgregarLinea("", Nothing)
            ' Shows the message left by CompruebaDimensiones; it is empty when the dimensions
            ' passed.
            Edi.AgregarLinea("     " & LInfo.Text, Nothing)
			System.Windows.Forms.Cursor.Current = Cursors.Default
            MostrarStrEd(Edi)
		Catch ex As Exception
			MsgBox(ex.ToString)
			Exit Sub
		End Try
	End Sub

	Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
		Me.Close()
	End Sub

    ''' <summary>
    ''' Clears LInfo on each call, and on failure shows the library's message in red. It returns
    ''' True only when the library accepts the dimensions; a failure or an exception falls through
    ''' to the default of False.
    ''' </summary>
    Private Function CompruebaDimensiones(H As Double, D As Double, D1 As Double, A As Double, CotgTeta As Double) As Boolean

        Try
            LInfo.ForeColor = Color.BlueViolet
            LInfo.Text = ""
            Dim Mensaje As String = ""
            If EHE08.Elementos.MensulasCortas.DimensionesOK(H, D, D1, A, CotgTeta, Mensaje) Then

                Return True
            Else
                LInfo.ForeColor = Color.Red
                LInfo.Text = Mensaje
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub t_d_TextChanged(sender As Object, e As EventArgs) Handles t_d.TextChanged
        PonTetaMinimo()
    End Sub

	''' <summary>
	''' Recounts the main bars whenever the required area or the chosen diameter changes.
	''' </summary>
	Private Sub LAs_TextChanged(sender As Object, e As EventArgs) Handles LAs.TextChanged, CoDiametroP.SelectedIndexChanged, CoDiametroP.TextChanged, CoDiametroP.Click
		Try
            Dim areaa As Double = LAs.Text.A_Double(False) 'cm2
            Dim diametro As Double = CoDiametroP.Text.A_Double(False) 'mm
            Dim L As Integer = EHE08.NumeroRedondos(areaa, diametro, Nothing)
            LNRedondosP.Text = L.ToString
        Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

    ''' <summary>
    ''' Does the same for the secondary bars, using the secondary area and diameter.
    ''' </summary>
    Private Sub LAse_TextChanged(sender As Object, e As EventArgs) Handles LAse.TextChanged, CoDiametroS.SelectedIndexChanged, CoDiametroS.TextChanged, CoDiametroS.Click
        Try
            Dim areaa As Double = LAse.Text.A_Double(False) 'cm2
            Dim diametro As Double = CoDiametroS.Text.A_Double(False) 'mm
            Dim L As Integer = EHE08.NumeroRedondos(areaa, diametro, Nothing)
            LNRedondosS.Text = L.ToString
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

	''' <summary>
	''' A new situation changes fyd and fcd, so the material labels are redrawn. Errors here are
	''' ignored.
	''' </summary>
	Private Sub CoSituacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSituacion.SelectedIndexChanged
		Try
            Dim situacion As BelreMex.EHE08.TiposSituacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion) 'Tipo de situación
            ModFunciones.PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, situacion)
        Catch ex As Exception
		End Try
	End Sub


End Class
