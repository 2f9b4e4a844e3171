' Sizes a rectangular reinforced concrete column. The user enters width and depth in metres,
' buckling length and factor, bars per face, bar and stirrup diameters, cover, and up to nine load
' cases of axial force and moment. Any change to geometry, bar count, bar diameter, axial loads,
' material or design situation reruns Rellena_As, which recomputes the provided, minimum and
' upper-limit steel areas and colours the provided one. Clicking a buckling-moment label opens the
' buckling calculator for that load case. The menu builds an N–M diagram from those buckling
' moments, and Imprime writes a text report. The methods share form state: Seccion, Secciones,
' _Situacion, Axiles, Momentos and EHE_P.
Imports TallaVik
Imports JaldaFen.EHE08

Partial Friend Class FPilares
	Inherits System.Windows.Forms.Form

#Region "Variables Publicas"

#End Region

	''' <summary>
	''' Builds the report line by line in a fresh editor and then displays it. Section data,
	''' material and buckling values are copied as the user typed them; only the bar count is
	''' computed here.
	''' </summary>
	Private Function Imprime() As Boolean
		Try

			Dim ed As New SelraTra.ClassSelraTra

			ed.IniciarEditor()
			ed.ColocarMarco = True
			ed.TituloNombre = "Dimensionamiento de soportes"
			ed.TituloFecha = Format(Now, "dd/MM/yyyy")

			ed.AgregarLinea("  ——————————", Nothing)
			ed.AgregarLinea("  SECCION:", Nothing)
			ed.AgregarLinea("  ——————————", Nothing)
			ed.AgregarLinea("", Nothing)
			ed.AgregarLinea("    Ancho = " & t_ancho.Text & " m", Nothing)
			ed.AgregarLinea("    Canto = " & t_canto.Text & " m", Nothing)
			ed.AgregarLinea("", Nothing)
			ed.AgregarLinea("", Nothing)

			ed.AgregarLinea("  ———————————", Nothing)
			Seccion.Material.Imprimir(ed, _Situacion)


			ed.AgregarLinea("  ——————————", Nothing)
			ed.AgregarLinea("  PANDEO:", Nothing)
			ed.AgregarLinea("  ——————————", Nothing)
			ed.AgregarLinea("", Nothing)
			ed.AgregarLinea("    L     = " & t_l.Text & " m", Nothing)
			ed.AgregarLinea("    Alfa  = " & t_alfa.Text, Nothing)
			ed.AgregarLinea("", Nothing)
			ed.AgregarLinea("", Nothing)

			ed.AgregarLinea("  ——————————", Nothing)
			ed.AgregarLinea("  ARMADURA:", Nothing)
			ed.AgregarLinea("  ——————————", Nothing)
			ed.AgregarLinea("", Nothing)
			ed.AgregarLinea("    Ø longitudinal = " & Format(CoDiametroC.Text, "") & " mm", Nothing)
			' Bars per face are entered for both directions and each corner bar belongs to two
			' faces, so four are subtracted. For example, 3 and 4 per face give 6 + 8 − 4 = 10
			' bars.
			ed.AgregarLinea("    Nº de redondos = " & Format(t_nrd_0.Text.A_Double() * 2 + t_nrd_1.Text.A_Double() * 2 - 4, ""), Nothing)
			ed.AgregarLinea("    Recubrimiento mecánico = " & t_recub.Text & " cm", Nothing)
			ed.AgregarLinea("", Nothing)
			ed.AgregarLinea("    Ø cercos       = " & Format(CoDiametroCercos.Text, "") & " mm", Nothing)
			ed.AgregarLinea("    Separación de cercos  = " & l_sep.Text & " cm", Nothing)

			ed.AgregarLinea("", Nothing)

			ed.AgregarLinea("", Nothing)

			ed.AgregarLinea("  ——————————", Nothing)
			ed.AgregarLinea("  ESFUERZOS:", Nothing)
			ed.AgregarLinea("  ——————————", Nothing)
			ed.AgregarLinea("", Nothing)


			' Column headers are padded to 14 characters so they line up with the load-case rows
			' below.
			ed.AgregarLinea(LU_0.Text.STR_PonEspacios(14) & LU_1.Text.STR_PonEspacios(14) & "Md pandeo".STR_PonEspacios(14), Nothing)

			Dim i As Integer
			For i = 0 To 8
				' Only load cases with a nonzero axial force or moment are printed. The index
				' picks the matching result labels l_ok_i and l_md_i.
				If Axiles(i) <> 0 Or Momentos(i) <> 0 Then
					Dim Label As Label = Nothing
					Dim LAbel_MD As Label = Nothing
					Select Case i
						Case 0
							Label = l_ok_0
							LAbel_MD = l_md_0
						Case 1
							Label = l_ok_1
							LAbel_MD = l_md_1
						Case 2
							Label = l_ok_2
							LAbel_MD = l_md_2
						Case 3
							Label = l_ok_3
							LAbel_MD = l_md_3
						Case 4
							Label = l_ok_4
							LAbel_MD = l_md_4
						Case 5
							Label = l_ok_5
							LAbel_MD = l_md_5
						Case 6
							Label = l_ok_6
							LAbel_MD = l_md_6
						Case 7
							Label = l_ok_7
							LAbel_MD = l_md_7
						Case 8
							Label = l_ok_8
							LAbel_MD = l_md_8
						Case Else
							MsgBox("Indices incorrectos")
							Exit Function
					End Select
					' Each row holds axial force, first-order moment, buckling design moment and
					' the check result text, each padded to 14 characters.
					ed.AgregarLinea(Format(Axiles(i), "").STR_PonEspacios(14) & Format(Momentos(i), "").STR_PonEspacios(14) & Format(LAbel_MD.Text, "").STR_PonEspacios(14) & "  " & Label.Text, Nothing)
				End If
			Next i

			ed.AgregarLinea("", Nothing)
			ModActivacion.MostrarStrEd(ed)

		Catch exc As Exception
			MsgBox(exc.ToString)
		End Try
	End Function

	''' <summary>
	''' Recomputes the three steel areas in cm² shown in l_as_0..2. It is called after every
	''' relevant edit. Any exception is shown to the user, so bad input never stops the form.
	''' </summary>
	Private Sub Rellena_As()
		Try

			Dim Dia As String = CoDiametroC.Text

			Dim dDia As Double = Dia.A_Double()

			Dim nr_0 As Integer = t_nrd_0.Text.A_Integer()
			Dim nr_1 As Integer = t_nrd_1.Text.A_Integer()
			'VARIABLES PARA OBTENER BONITO Y FUNCIONAL
			Dim As_1_ As Double = 3.141592653589793 * ((dDia / 10) ^ 2) / 4
			' Total provided area: the bar count (2·nr_0 + 2·nr_1 − 4) times the single-bar area.
			' With 8 bars of 16 mm this is about 16.08 cm².
			Dim Longitud As Double = ((2 * nr_0) + (2 * nr_1) - 4) * As_1_
			l_as_0.Text = Format(Longitud, "0.00")



			' Gross concrete area converted from m² to cm². For example, 0.30 × 0.30 m gives 900
			' cm².
			Dim Area As Double = t_ancho.Text.A_Double() * t_canto.Text.A_Double() * 10000


			' fcd and fyd are scaled by the same factor, so the factor cancels in Asu, which
			' depends only on their ratio.
			Dim fcdN As Double = Seccion.Material.Hormigon.fcd_Nmm2(_Situacion) / gl_g * 100
			Dim fydN As Double = CType(Seccion.Material.AceroPasivo, BelreMex.EHE08.Acero).fycd(_Situacion) / gl_g * 100

			' Starting at 0 means that if every axial force is zero or negative, Nd_max stays 0.
			Dim Nd_max As Double = 0
			Dim i As Integer
			For i = 0 To 8
				Nd_max = Math.Max(Nd_max, Axiles(i))
			Next i

			' The geometric minimum ratio for a column in tension, multiplied by two before it is
			' passed to As_minima together with the section in cm and the largest compression.
			Dim cuantia_minima As Double = ArmaduraMinima.CuantiaMinimaGeometricaTraccion(BelreMex.EHE08.TipoElemento.Soporte, CType(Seccion.Material.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2) * 2
			Dim ancho_ As Double = t_ancho.Text.A_Double() * 100
			Dim canto_ As Double = t_canto.Text.A_Double() * 100

			Dim As_minima_Recom As Double = As_minima(ancho_, canto_, cuantia_minima, Nd_max)
			l_as_1.Text = Format(As_minima_Recom, "0.00")


			' Steel area whose design yield force equals the concrete's design strength over the
			' whole section. With 900 cm² and fcd/fyd = 0.04 it is 36 cm².
			Dim Asu As Double = fcdN * Area / fydN
			l_as_2.Text = Format(Asu, "0.00")

			' The provided area turns red if it exceeds this upper value or falls below the
			' recommended minimum; otherwise it stays black.
			If Longitud > Asu Then
				l_as_0.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
			Else
				l_as_0.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
				If Longitud < As_minima_Recom Then
					l_as_0.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
				Else
					l_as_0.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
				End If
			End If
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub


	''' <summary>
	''' Every numeric text box routes its keystrokes through the same shared helper.
	''' </summary>
	Private Sub t_alfa_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles t_alfa.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)

	End Sub
	Private Sub t_ancho_ini_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles t_ancho_ini.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)
	End Sub
	Private Sub t_incr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles t_incr.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)

	End Sub
	Private Sub t_l_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles t_l.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)

	End Sub
	Private Sub t_recub_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles t_recub.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)

	End Sub


	Private Sub t_relac_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles t_relac.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)

	End Sub

	''' <summary>
	''' Opens the buckling calculator for one load case. Calcula_Pandeo runs first, then EHE_P
	''' receives the section properties, the steel yield strain for the current situation, and the
	''' eccentricity applied at both ends.
	''' </summary>
	Private Function RellenaFormPandeo(ByRef Index As Integer) As Boolean
		Try
			Dim Ancho As Double = t_ancho.Text.A_Double()
			Dim Canto As Double = t_canto.Text.A_Double()


			Calcula_Pandeo(Ancho, Canto)
			Dim Excentr As Double
			' Eccentricity is |M|/N. When the axial force is zero it keeps the default 0, which
			' avoids a division by zero.
			If Axiles(Index) <> 0 Then Excentr = Math.Abs(Momentos(Index)) / Axiles(Index)


			EHE_P.ey = CType(Seccion.Material.AceroPasivo, BelreMex.EHE08.Acero).ey(_Situacion)

			' Area b·h and inertia b·h³/12 about the axis parallel to the width. For example, 0.30
			' × 0.40 m gives 0.12 m² and 0.0016 m⁴.
			EHE_P.AsignaVariables(Ancho * Canto, Ancho * (Canto) ^ 3 / 12, Canto, t_l.Text.A_Double(), t_alfa.Text.A_Double(), Excentr, Excentr, 0, 0)

			EHE_P.MostrarPantalla()

			Return True

		Catch exc As Exception
			MITEVEX.Util.MostrarError(exc, "")

		End Try
	End Function

	''' <summary>
	''' Both radio buttons share this handler. Only the state of OUds_0 decides whether the load
	''' headers read kN or tonnes.
	''' </summary>
	Private Sub _OUds_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OUds_0.CheckedChanged, OUds_1.CheckedChanged

		Select Case OUds_0.Checked
			Case True
				LU_0.Text = "Nd compr(kN)"
				LU_1.Text = "Md (m·kN)"
			Case Else
				LU_0.Text = "Nd compr(T)"
				LU_1.Text = "Md (m·T)"
		End Select
	End Sub

	''' <summary>
	''' The concrete button, the steel button and the toolbar item all open the material editor.
	''' Afterwards the strength labels are refreshed and the steel areas recomputed, since fcd and
	''' fyd may have changed.
	''' </summary>
	Private Sub BHormigon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BHormigon.Click, BAcero.Click, TSB_Material.Click
		Try
			Seccion.Material.MostrarPantallaEditar()
			PonMaterial(Seccion.Material, BHormigon, BAcero, LFcd, LFyd, _Situacion)
			Rellena_As()

		Catch exc As Exception
			MsgBox(exc.ToString)
		End Try
	End Sub

	''' <summary>
	''' Runs the current-reinforcement check first, then reads the buckling design moments from the
	''' l_md labels rather than the typed moments.
	''' </summary>
	Private Sub DiagramaNMMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagramaNMMenuItem.Click
		Try

			ComprobarArmaduraActual()

			Dim NMd(8) As Double
			NMd(0) = l_md_0.Text.A_Double()
			NMd(1) = l_md_1.Text.A_Double()
			NMd(2) = l_md_2.Text.A_Double()
			NMd(3) = l_md_3.Text.A_Double()
			NMd(4) = l_md_4.Text.A_Double()
			NMd(5) = l_md_5.Text.A_Double()
			NMd(6) = l_md_6.Text.A_Double()
			NMd(7) = l_md_7.Text.A_Double()
			NMd(8) = l_md_8.Text.A_Double()

			Dim Solicitaciones() As JaldaFen.ELU.AccionesNormales = Nothing
			Dim i, C As Integer
			' Builds a compact array holding only the nonzero load cases, grown one slot at a
			' time. C ends as the count of cases kept; if it is 0 the array stays Nothing.
			For i = 0 To 8
				If Axiles(i) <> 0 Or Momentos(i) <> 0 Then

					ReDim Preserve Solicitaciones(C)
					Solicitaciones(C).N = Axiles(i)
					Solicitaciones(C).M_y = NMd(i)

					C += 1
				End If
			Next i

			Dim _b_Pint_Sol As Boolean = False
			' The flag passed to the diagram is set when the tonnes option is selected.
			If OUds_1.Checked = True Then _b_Pint_Sol = True

			' Before plotting, the first contour of section 1 receives the form's perimeter
			' reinforcement cover and diameter.
			Secciones.Item(1).ColContornos(1).MostrarArmado = True
			Secciones.Item(1).ColContornos(1).HayArmadoPerimetral = True
			Secciones.Item(1).ColContornos(1).ArmaduraPerimetralRecubrimientoMecanico_cm = t_recub.Text.A_Double()
			Secciones.Item(1).ColContornos(1).ArmaduraPerimetralDiametro_mm = CoDiametroC.Text.A_Double()
			' The diagram is always drawn for the persistent situation, whatever is selected in
			' CoSituacion.
			Secciones.Item(1).PantallaSolicitacionesNormales(Secciones.Materiales, Solicitaciones, BelreMex.EHE08.TiposSituacion.Persistente, _b_Pint_Sol, "", "", "", "")


		Catch exc As Exception
			MsgBox(exc.ToString)
		End Try
	End Sub

	''' <summary>
	''' Enforces at least 2 bars per face, so the total count is never below 4. Setting Text raises
	''' this handler again, and that second pass finds 2 and goes on to recompute. Errors here are
	''' ignored silently.
	''' </summary>
	Private Sub _t_nrd_0_TextChanged(sender As Object, e As EventArgs) Handles t_nrd_0.TextChanged
		Try
			If t_nrd_0.Text.A_Double() < 2 Then
				t_nrd_0.Text = "2"
				Beep()
			End If

			Asignar_Prop_Seccion()
			Rellena_As()

		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Same minimum of 2 bars and the same recomputation, for the other pair of faces.
	''' </summary>
	Private Sub _t_nrd_1_TextChanged(sender As Object, e As EventArgs) Handles t_nrd_1.TextChanged
		Try
			If t_nrd_1.Text.A_Double() < 2 Then
				t_nrd_1.Text = "2"
				Beep()
			End If

			Asignar_Prop_Seccion()
			Rellena_As()

		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Each Md label opens the buckling calculator for its own load-case index, 0 to 8.
	''' </summary>
	Private Sub _l_md_0_Click(sender As Object, e As EventArgs) Handles l_md_0.Click
		RellenaFormPandeo(0)
	End Sub
	Private Sub _l_md_1_Click(sender As Object, e As EventArgs) Handles l_md_1.Click
		RellenaFormPandeo(1)
	End Sub

	Private Sub _l_md_2_Click(sender As Object, e As EventArgs) Handles l_md_2.Click
		RellenaFormPandeo(2)
	End Sub
	Private Sub _l_md_3_Click(sender As Object, e As EventArgs) Handles l_md_3.Click
		RellenaFormPandeo(3)
	End Sub
	Private Sub _l_md_4_Click(sender As Object, e As EventArgs) Handles l_md_4.Click
		RellenaFormPandeo(4)
	End Sub
	Private Sub _l_md_5_Click(sender As Object, e As EventArgs) Handles l_md_5.Click
		RellenaFormPandeo(5)
	End Sub
	Private Sub _l_md_6_Click(sender As Object, e As EventArgs) Handles l_md_6.Click
		RellenaFormPandeo(6)
	End Sub
	Private Sub _l_md_7_Click(sender As Object, e As EventArgs) Handles l_md_7.Click
		RellenaFormPandeo(7)
	End Sub
	Private Sub _l_md_8_Click(sender As Object, e As EventArgs) Handles l_md_8.Click
		RellenaFormPandeo(8)
	End Sub

	Private Sub t_ancho_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_ancho.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
	End Sub

	Private Sub _t_axil_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_axil_8.KeyPress, t_axil_7.KeyPress, t_axil_6.KeyPress, t_axil_5.KeyPress, t_axil_4.KeyPress, t_axil_3.KeyPress, t_axil_2.KeyPress, t_axil_1.KeyPress, t_axil_0.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
	End Sub

	Private Sub t_canto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_canto.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
	End Sub

	Private Sub t_canto_ini_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_canto_ini.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
	End Sub


	''' <summary>
	''' Width and depth share this handler: section properties are updated first, so that Rellena_As
	''' works on the new geometry.
	''' </summary>
	Private Sub t_ancho_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_canto.TextChanged, t_ancho.TextChanged
		Try
			Asignar_Prop_Seccion()
			Rellena_As()
		Catch exc As Exception
			MsgBox(exc.ToString)
		End Try
	End Sub

	''' <summary>
	''' Axial loads affect Nd_max and therefore the recommended minimum area, so any of the nine
	''' boxes triggers a recomputation.
	''' </summary>
	Private Sub _t_axil_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_axil_8.TextChanged, t_axil_7.TextChanged, t_axil_6.TextChanged, t_axil_5.TextChanged, t_axil_4.TextChanged, t_axil_3.TextChanged, t_axil_2.TextChanged, t_axil_1.TextChanged, t_axil_0.TextChanged
		Try
			Rellena_As()
		Catch exc As Exception
			MsgBox(exc.ToString)
		End Try
	End Sub


	Private Sub _t_diam_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_diam_2.KeyPress, t_diam_1.KeyPress, t_diam_0.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)

	End Sub


	Private Sub _t_mom_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_mom_8.KeyPress, t_mom_7.KeyPress, t_mom_6.KeyPress, t_mom_5.KeyPress, t_mom_4.KeyPress, t_mom_3.KeyPress, t_mom_2.KeyPress, t_mom_1.KeyPress, t_mom_0.KeyPress
		MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)

	End Sub


	''' <summary>
	''' A new bar diameter changes the single-bar area and with it the provided area and its colour.
	''' </summary>
	Private Sub CoDiametroC_TextChanged(sender As Object, e As EventArgs) Handles CoDiametroC.TextChanged
		Rellena_As()
	End Sub

	Private Sub _l_ll_5_Click(sender As Object, e As EventArgs) Handles l_ll_5.Click

	End Sub

	Private Sub _l_ll_6_Click(sender As Object, e As EventArgs) Handles l_ll_6.Click

	End Sub

	Private Sub _l_ok_1_Click(sender As Object, e As EventArgs) Handles l_ok_1.Click

	End Sub

	Private Sub _l_m_11_Click(sender As Object, e As EventArgs) Handles l_m_11.Click

	End Sub

	Private Sub P1_Click(sender As Object, e As EventArgs) Handles P1.Click

	End Sub

	''' <summary>
	''' Drawing errors are ignored, so a failed draw leaves the panel as it is instead of raising
	''' inside the paint event.
	''' </summary>
	Private Sub P1_Paint(sender As Object, e As PaintEventArgs) Handles P1.Paint
		Try
			' A new view (scale 0) is centred on the panel by the drawing itself.
			ModSecciones.DibujarSeccion(e.Graphics, Secciones, 1, 1, New EVROLIN.Dibujo.__Vista("Defecto", Nothing, 0, 0), BelreMex.EHE08.TipoElemento.Viga, True)

		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' The toolbar button runs the full sizing routine.
	''' </summary>
	Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
		Dimensiona()
	End Sub
	Private Sub ComprobarArmaduraActualMenuItem_Click(sender As Object, e As EventArgs) Handles ComprobarArmaduraActualMenuItem.Click
		ComprobarArmaduraActual()
	End Sub


	Private Sub c_permit_CheckedChanged(sender As Object, e As EventArgs)

	End Sub

	''' <summary>
	''' The menu check enables or locks the section dimension, diameter and bar-count inputs
	''' together; the load boxes are left as they are.
	''' </summary>
	Private Sub PermitirModificarMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles PermitirModificarMenuItem.CheckedChanged
		Try
			Dim Permitido As Boolean = PermitirModificarMenuItem.Checked

			t_ancho.Enabled = Permitido
			t_canto.Enabled = Permitido
			CoDiametroC.Enabled = Permitido
			CoDiametroCercos.Enabled = Permitido
			t_nrd_0.Enabled = Permitido
			t_nrd_1.Enabled = Permitido

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try

	End Sub

	Private Sub ParametrosPandeoMenuItem_Click(sender As Object, e As EventArgs) Handles ParametrosPandeoMenuItem.Click
		EHE_P.MostrarPropiedades()
	End Sub

	''' <summary>
	''' A new design situation changes the material design strengths, so the material labels are
	''' redrawn and the steel areas recomputed.
	''' </summary>
	Private Sub CoSituacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSituacion.SelectedIndexChanged
		_Situacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion)
		PonMaterial(Seccion.Material, BHormigon, BAcero, LFcd, LFyd, _Situacion)

		Rellena_As()
	End Sub
End Class
