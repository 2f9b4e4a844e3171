' Computes a spread footing under a wall or a pier from the form's text boxes and writes soil
' stresses, overturning, sliding and punching safety factors and design moments into result
' labels, colouring inputs and verdicts red when a check fails. Calcula_Zapata is the core: an
' unfactored call first runs itself with Mayorada True so the design moments come from factored
' loads, then repeats the whole calculation unfactored, overwriting the shared labels, with Desliz
' supplying the sliding factor. Imprimir recalculates and then builds its text report only from
' those labels and text boxes, so the report always reflects a fresh calculation. ImprimirDibujo
' prints or previews the drawing through a PrintPage handler and keeps one printer settings object
' across calls.
Option Strict Off
Option Explicit On
Imports TallaVik

Partial Public Class FZapatas
    Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Uplift changes vertical force and overturning moment, so after showing or hiding the uplift
	''' inputs and results the footing is recalculated at once.
	''' </summary>
	Private Sub ChSubpresion_CheckedChanged(sender As Object, e As EventArgs) Handles ChSubpresion.CheckedChanged
		Try
			
			GrSubpresion.Visible = ChSubpresion.Checked
			
			P_Subpr.Visible = ChSubpresion.Checked
			L_SUBPR_0.Visible = ChSubpresion.Checked
			L_SUBPR_1.Visible = ChSubpresion.Checked
			L_SUBPR_2.Visible = ChSubpresion.Checked
			
			P_Ms.Visible = ChSubpresion.Checked
			
			Calcula_Zapata()
			
		Catch ex As Exception
			MsgBox(ex.ToString)
			
		End Try
	End Sub
	
	''' <summary>
	''' Returns True once printing or the preview dialog finishes; on any exception it shows the
	''' message and returns the default False.
	''' </summary>
	Private Function ImprimirDibujo(ByVal VistaPrevia As Boolean) As Boolean
		Try
			
			Dim g As Drawing.Graphics = Nothing
			
			
            Dim d As New EVROLIN.Dibujo.__Dibujo(g, Nothing)
			
			Dim pd As New Drawing.Printing.PrintDocument
			' Page content is drawn entirely by Pd_ImprimirPagina; this method only wires up the
			' document and chooses between printing and previewing.
			AddHandler pd.PrintPage, AddressOf Pd_ImprimirPagina
			
			' Created on first use and then reused, so a printer chosen for one drawing stays in
			' effect for the next.
			If _ImpresoraDiagrama Is Nothing Then _
				_ImpresoraDiagrama = New Drawing.Printing.PrinterSettings
			
			pd.PrinterSettings = _ImpresoraDiagrama
			
			If VistaPrevia Then
				
				Dim p As New PrintPreviewDialog
				p.Document = pd
				
				p.DesktopLocation = New Point(0, 0)
				Dim d_area As Rectangle = My.Computer.Screen.WorkingArea
				' Negative inflation shrinks every side, e.g. a 1920 x 1040 working area becomes
				' 1720 x 840 starting 100 px in from each edge.
				d_area.Inflate(-100, -100)
				p.DesktopBounds = d_area
				
				p.StartPosition = FormStartPosition.CenterParent
				p.WindowState = FormWindowState.Maximized
				
				p.ShowDialog()
				p.Dispose()
				
			Else
				
				pd.Print()
				
			End If
			
			Return True
			
		Catch ex As Exception
			
			MsgBox(ex.ToString)
			
			
		End Try
	End Function
	
	''' <summary>
	''' Returns True after the report is shown; an exception goes to MITEVEX.Util.MostrarError and
	''' the function returns False.
	''' </summary>
	Private Function Imprimir() As Boolean
        Try

            Dim Mayorada As Boolean = False
            ' Recalculating first guarantees that every label read below is up to date, since the
            ' report copies label text rather than computing values itself.
            Calcula_Zapata(Mayorada)

            'Punto de entrada para demo de SW
            Dim mSWDemoPC, mSWDemoPassword, mSWAppNombre As String
            mSWDemoPC = ""
            mSWDemoPassword = ""
            mSWAppNombre = ""
            ' When EsDemo returns True the report is never built and the function exits returning
            ' False.
            If EsDemo(mSWDemoPC, mSWDemoPassword, mSWAppNombre) Then
                MsgBox("Copia no registrada")
                Exit Function
            End If

            Dim Editor As New SelraTra.ClassSelraTra

            Dim mTit_Muro_PY As String
            Editor.IniciarEditor()
            ' The title line switches between wall and pier thickness to match the option selected
            ' on the form.
            If O_Muro_0.Checked = True Then
                mTit_Muro_PY = "Espesor del muro"
            Else
                mTit_Muro_PY = "Espesor del pilar"
            End If
            Editor.TituloNombre = "STR   ZAPATAS"
            Editor.ColocarMarco = True
            Editor.AgregarLinea("  DEFINICIÓN:",)
            Editor.AgregarLinea("        Ancho            = " & t_ancho.Text & " m",)
            Editor.AgregarLinea("        Largo            = " & t_largo.Text & " m",)
            Editor.AgregarLinea("        Canto            = " & t_canto.Text & " m",)
            Editor.AgregarLinea("        " & mTit_Muro_PY & " = " & t_a.Text & " m",)
            If O_Muro_1.Checked = True Then
                Editor.AgregarLinea("        Ancho de pila    = " & t_a_pila.Text & " m",)
            End If
            Editor.AgregarLinea("        Excentricidad del punto de aplicación de las cargas = " & t_e.Text & " m",)
            Editor.AgregarLinea("",)
            Editor.AgregarLinea("  ESFUERZOS:",)
            Editor.AgregarLinea("        N permanente= " & t_n_0.Text & " T",)
            Editor.AgregarLinea("        N variable  = " & t_n_1.Text & " T",)
            Editor.AgregarLinea("        Q permanente= " & t_q_0.Text & " T",)
            Editor.AgregarLinea("        Q variable  = " & t_q_1.Text & " T",)
            Editor.AgregarLinea("        M permanente= " & t_m_0.Text & " mT",)
            Editor.AgregarLinea("        M variable  = " & t_m_1.Text & " mT",)
            ' Soil and liquid surcharges only enter the calculation in the wall case, so only then
            ' are they reported, and each one only when it is nonzero.
            If O_Muro_0.Checked = True Then
                If t_qd_0.Text.A_Double <> 0 Then
                    Editor.AgregarLinea("        Sobrecarga de tierras a la derecha permanente   = " & t_qd_0.Text & " t/m²",)
                End If
                If t_qd_1.Text.A_Double <> 0 Then
                    Editor.AgregarLinea("        Sobrecarga de tierras a la derecha variable     = " & t_qd_1.Text & " t/m²",)
                End If
                If t_qi_0.Text.A_Double <> 0 Then
                    Editor.AgregarLinea("        Sobrecarga de tierras a la izquierda permanente = " & t_qi_0.Text & " t/m²",)
                End If
                If t_qi_1.Text.A_Double <> 0 Then
                    Editor.AgregarLinea("        Sobrecarga de tierras a la izquierda variable   = " & t_qi_1.Text & " t/m²",)
                End If
                If t_qad_0.Text.A_Double <> 0 Then
                    Editor.AgregarLinea("        Sobrecarga de líquido a la derecha permanente   = " & t_qad_0.Text & " t/m²",)
                End If
                If t_qad_1.Text.A_Double <> 0 Then
                    Editor.AgregarLinea("        Sobrecarga de líquido a la derecha variable     = " & t_qad_1.Text & " t/m²",)
                End If
                If t_qai_0.Text.A_Double <> 0 Then
                    Editor.AgregarLinea("        Sobrecarga de líquido a la izquierda permanente = " & t_qai_0.Text & " t/m²",)
                End If
                If t_qai_1.Text.A_Double <> 0 Then
                    Editor.AgregarLinea("        Sobrecarga de líquido a la izquierda variable   = " & t_qai_1.Text & " t/m²",)
                End If
            End If
            If ChSubpresion.Checked = True Then
                Editor.AgregarLinea("        Subpresión a la derecha   = " & t_sd.Text & " t/m²",)
                Editor.AgregarLinea("        Subpresión a la izquierda = " & t_si.Text & " t/m²",)
            End If
            Editor.AgregarLinea("",)
            Editor.AgregarLinea("  CALCULO DE TENSIONES:",)
            Editor.AgregarLinea("        Peso propio                = " & P_PP.Text & " T",)
            Editor.AgregarLinea("        Suma de fzas. verticales   = " & p_sfv.Text & " T",)
            If ChSubpresion.Checked = True Then
                Editor.AgregarLinea("        Fzas. vert. subpresión  = " & P_Subpr.Text & " T")
            End If
            Editor.AgregarLinea("        Tensión media              = " & p_tm.Text & " kp/cm²",)
            Editor.AgregarLinea("        Excentricidad al borde A   = " & p_eb_0.Text & " m",)
            Editor.AgregarLinea("        Excentricidad al borde B   = " & p_eb_1.Text & " m",)
            Editor.AgregarLinea("        Excentricidad en el centro = " & p_eo.Text & " m",)
            Editor.AgregarLinea("        " & P_Tipo.Text,)
            Editor.AgregarLinea("        Tensión en el borde A      = " & P_Ta.Text & " kp/cm²",)
            Editor.AgregarLinea("        Tensión en el borde B      = " & P_Tb.Text & " kp/cm²",)
            Editor.AgregarLinea("",)

            ' Each verification section is printed only when its check box is ticked, although all
            ' three checks are always calculated.
            If ChComprobarVuelco.Checked Then
                Editor.AgregarLinea("  COMPROBACION AL VUELCO:",)
                Editor.AgregarLinea("        Momento estabilizador                       = " & P_Me.Text.STR_PonEspacios(6) & " mT",)
                Editor.AgregarLinea("        Momento volcador                            = " & P_Mv.Text.STR_PonEspacios(6) & " mT",)
                If ChSubpresion.Checked = True Then
                    Editor.AgregarLinea("        Momento subpresión                          = " & P_Ms.Text.STR_PonEspacios(6) & " mT",)
                End If
                Editor.AgregarLinea("        Coeficiente de seguridad al vuelco          = " & p_cdsv.Text.STR_PonEspacios(6),)
                Editor.AgregarLinea("",)
            End If


            If ChComprobarDeslizamiento.Checked Then
                Editor.AgregarLinea("  COMPROBACION AL DESLIZAMIENTO:",)
                Editor.AgregarLinea("        Coeficiente de empuje activo                = " & t_kah.Text.STR_PonEspacios(6),)
                Editor.AgregarLinea("        Suma de fuerzas horizontales                = " & p_sfh.Text.STR_PonEspacios(6) & " T",)
                Editor.AgregarLinea("        Coeficiente de rozamiento zapata-terreno    = " & T_Fi.Text.STR_PonEspacios(6),)
                Editor.AgregarLinea("        Coeficiente de seguridad al deslizamiento   = " & P_cdsd.Text.STR_PonEspacios(6),)
                Editor.AgregarLinea("",)
            End If

            If ChComprobarPunzonamiento.Checked Then
                Editor.AgregarLinea("  COMPROBACION AL PUNZONAMIENTO:",)
                Editor.AgregarLinea("        Superficie resistente a punzonamiento       = " & P_SP.Text.STR_PonEspacios(6) & " m²",)
                Editor.AgregarLinea("        Cortante de punzonamiento                   = " & P_Vp.Text.STR_PonEspacios(6) & " T",)
                Editor.AgregarLinea("        Tensión rasante                             = " & P_Th.Text.STR_PonEspacios(6) & " T/m²",)
                Editor.AgregarLinea("        Resistencia virtual del hormigón a cortante = " & P_Fc.Text.STR_PonEspacios(6) & " T/m²",)
                Editor.AgregarLinea("        Coeficiente de seguridad a punzonamiento    = " & P_Gp.Text.STR_PonEspacios(6),)
                Editor.AgregarLinea("",)
            End If

            ' These design moments are filled in only by the factored pass of Calcula_Zapata.
            Editor.AgregarLinea("  ESFUERZOS MAYORADOS PARA ARMAR LA ZAPATA",)
            Editor.AgregarLinea("        Coeficiente de mayoración cargas permanentes = " & Format(TGamma_0.Text, "").STR_PonEspacios(6),)
            Editor.AgregarLinea("        Coeficiente de mayoración sobrecargas        = " & Format(TGamma_1.Text, "").STR_PonEspacios(6),)
            Editor.AgregarLinea("        Md (armadura inferior)    = " & P_Mdi.Text.STR_PonEspacios(6) & " mT",)
            Editor.AgregarLinea("        Md (armadura superior)    = " & P_Mds.Text.STR_PonEspacios(6) & " mT",)
            Editor.AgregarLinea("",)
            Editor.AgregarLinea("",)

            MostrarStrEd(Editor)


            Return True


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
	
	
	
	''' <summary>
	''' Mayorada True scales permanent loads by TGamma_0 and variable loads by TGamma_1 and
	''' additionally computes the design moments; False uses unit factors. An error anywhere jumps
	''' to L2, which shows it and resumes at the next statement.
	''' </summary>
	Private Sub Calcula_Zapata(Optional ByRef Mayorada As Boolean = False)
		On Error GoTo L2
		
		Dim Muro_Pila As Boolean
		
		
		' The factored pass runs first so the unfactored pass that follows leaves the service
		' values in the shared labels; only the design moment labels keep the factored results.
		If Mayorada = False Then Call Calcula_Zapata(True)
		
		
		Dim L_Zap, A_Zap, C_Zap, A_Muro, e, N, Q, M, Kah, Gamma_hor As Double
		Dim qd, qi, qad, qai, Sd, Si, Subpr_d, Subpr_i, Subpr_Ms, Subpresion As Double
		Dim N_PP, Nt, N_Espalda, Q_Espalda_d, Q_Espalda_i, M_Espalda As Double
		Dim Eb_1, Eb_2, E_Nula, cdsv, tmax, tmin As Double
		Dim Tens_1, t_med, cdsd As Double
		Dim MDi, MDs As Double
		Dim fck, GammaC, Rasante, PunSup, Vp, Pun As Double
		Dim t_Cort_Hormigon As Double
		Dim H_Vuelvo2 As String
		Dim SoF_Vuelco As Integer
		
		L_Zap = t_largo.Text.A_Double
		A_Zap = t_ancho.Text.A_Double
		C_Zap = t_canto.Text.A_Double
		A_Muro = t_a.Text.A_Double
		' Width must reach the wall thickness plus twice the depth only in the pier case, e.g.
		' thickness 0.4 and depth 0.5 need 1.4 m; length is checked the same way for both cases
		' below.
		If A_Zap < A_Muro + 2 * C_Zap And O_Muro_1.Checked Then
			t_ancho.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
		Else
			t_ancho.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
		End If
		If L_Zap < A_Muro + 2 * C_Zap Then
			t_largo.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
		Else
			t_largo.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
		End If
		
		
		Dim mCoef_Permanente, mCoef_Variable As Double
		
		If Mayorada Then
			mCoef_Permanente = TGamma_0.Text.A_Double
			mCoef_Variable = TGamma_1.Text.A_Double
		Else
			mCoef_Permanente = 1
			mCoef_Variable = 1
		End If
		
		e = t_e.Text.A_Double
		N = t_n_0.Text.A_Double * mCoef_Permanente
		Q = t_q_0.Text.A_Double * mCoef_Permanente
		M = t_m_0.Text.A_Double * mCoef_Permanente
		
		' Variable loads are added to the permanent ones only while this menu item is checked;
		' otherwise they are ignored entirely.
		If SepararCargasPermanenteVariableMenuItem.Checked = True Then
			
			N += t_n_1.Text.A_Double * mCoef_Variable
			Q += t_q_1.Text.A_Double * mCoef_Variable
			M += t_m_1.Text.A_Double * mCoef_Variable
			
			
		End If
		
		
		Kah = t_kah.Text.A_Double
		Gamma_hor = t_densidad.Text.A_Double
		
		' Exiting here happens before the result labels are cleared, so the previous results stay
		' on screen.
		If Gamma_hor < 0 Then
			MsgBox("La densidad del hormigón debe de ser >= 0")
			Exit Sub
		End If
		
		qd = t_qd_0.Text.A_Double * mCoef_Permanente
		qi = t_qi_0.Text.A_Double * mCoef_Permanente
		qad = t_qad_0.Text.A_Double * mCoef_Permanente
		qai = t_qai_0.Text.A_Double * mCoef_Permanente
		
		If SepararCargasPermanenteVariableMenuItem.Checked = True Then
			
			qd = qd + t_qd_1.Text.A_Double * mCoef_Variable
			qi = qi + t_qi_1.Text.A_Double * mCoef_Variable
			qad = qad + t_qad_1.Text.A_Double * mCoef_Variable
			qai = qai + t_qai_1.Text.A_Double * mCoef_Variable
			
			
		End If
		
		
		Sd = qd + qad
		Si = qi + qai
		
		If ChSubpresion.Checked Then
			Subpr_i = t_si.Text.A_Double
			Subpr_d = t_sd.Text.A_Double
			' Total uplift is the mean of both pressures over the plan area, e.g. 2 x 3 x (1 +
			' 0.6) / 2 = 4.8. Its linear variation adds a moment (1 - 0.6) x 3² x 2 / 12 = 0.6.
			Subpresion = A_Zap * L_Zap * (Subpr_i + Subpr_d) / 2
			Subpr_Ms = (Subpr_i - Subpr_d) * L_Zap ^ 2 * A_Zap / 12
		End If
		
		P_PP.Text = ""
		p_tm.Text = ""
		p_eb_0.Text = ""
		p_eb_1.Text = ""
		p_eo.Text = ""
		P_Tipo.Text = ""
		p_tm.Text = ""
		P_Ta.Text = ""
		P_Tb.Text = ""
		p_sfv.Text = ""
		P_Subpr.Text = ""
		
		' A zero dimension would make the stress divisions below fail, so the calculation stops
		' with the labels left blank.
		If A_Zap = 0 Or C_Zap = 0 Or L_Zap = 0 Then
			Exit Sub
		End If
		
		
		P_Subpr.Text = Format(Subpresion, "0.00")
		
		Dim a_bx, a_by, a_bmax As Double
		' Heel and toe projections either side of the wall, e.g. length 3, eccentricity 0.2 and
		' wall 0.4 give 1.1 and 1.5. A projection above twice the depth turns the depth box red.
		a_bx = L_Zap / 2 - e - A_Muro / 2
		a_by = L_Zap / 2 + e - A_Muro / 2
		a_bmax = Math.Max(a_bx, a_by)
		If a_bmax > 2 * C_Zap Then
			t_canto.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
		Else
			t_canto.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
		End If
		
		L_DEF.Text = Format(a_by, "") & " + " & _
			Format(A_Muro, "") & " + " & _
			Format(a_bx, "")
		
		N_PP = L_Zap * A_Zap * C_Zap * Gamma_hor
		P_PP.Text = Format(N_PP, "0.###")
		
		Dim N_qa_, N_qb_ As Double
		' Surcharge Sd rests on the a_bx projection and Si on the a_by projection, each across the
		' full width.
		N_qa_ = a_bx * A_Zap * Sd
		N_qb_ = a_by * A_Zap * Si
		
		
		Nt = N + N_PP + N_qa_ + N_qb_
		p_sfv.Text = Format(Nt, "0.00")
		
		If Nt < 0 Then
			MsgBox("La suma de fzas. verticales es < 0  !!!!")
			Exit Sub
		End If
		
		Dim Q_qd, Q_qi, Q_Subpr_qd, Q_Subpr_qi As Double
		' Horizontal thrusts are computed only for walls: each side's soil surcharge times Kah,
		' plus its liquid surcharge, spread over depth times width. Each side with liquid
		' surcharge also gets a triangular term of depth² x width / 2. Right-side forces are
		' negative and left-side forces positive.
		If O_Muro_0.Checked Then
			Q_qd = -(Kah * qd + qad) * A_Zap * C_Zap
			Q_qi = (Kah * qi + qai) * A_Zap * C_Zap
			If qad <> 0 Then
				Q_Subpr_qd = -(1 * C_Zap) * A_Zap * C_Zap / 2
			End If
			If qai <> 0 Then
				Q_Subpr_qi = 1 * C_Zap * A_Zap * C_Zap / 2
			End If
			Q_Espalda_d = Q_qd + Q_Subpr_qd
			Q_Espalda_i = Q_qi + Q_Subpr_qi
		End If
		
		N_Espalda = Q + Q_Espalda_d + Q_Espalda_i
		
		' Overturning moment at the footing base: the applied moment, the shear lifted by the
		' depth, uniform thrusts acting at mid-depth and triangular ones at a third of the depth.
		M_Espalda = M + Q * C_Zap
		
		M_Espalda = M_Espalda + (Q_qd + Q_qi) * C_Zap / 2 + (Q_Subpr_qd + Q_Subpr_qi) * C_Zap / 3
		
		
		Dim M1, M2 As Double
		' M1 and M2 are stabilizing moments of all vertical loads about edges A and B
		' respectively. Each load is multiplied by its lever arm to that edge, e.g. the a_bx
		' surcharge sits a_bx / 2 from edge A.
		M1 = N * (L_Zap / 2 - e)
		M2 = N * (L_Zap / 2 + e)
		M1 = M1 + N_PP * L_Zap / 2
		M2 = M2 + N_PP * L_Zap / 2
		M1 = M1 + N_qb_ * (L_Zap - a_by / 2)
		M1 = M1 + N_qa_ * a_bx / 2
		M2 = M2 + N_qb_ * a_by / 2
		M2 = M2 + N_qa_ * (L_Zap - a_bx / 2)
		
		
		
		' With Nt equal to zero both distances stay 0, which the stress selection below handles as
		' full tension.
		If Nt <> 0 Then
			Eb_1 = (M1 - M_Espalda) / Nt
			Eb_2 = (M2 + M_Espalda) / Nt
		End If
		
		Dim Mt, e_borde As Double
		
		' The edge nearest the resultant governs. SoF_Vuelco records it as +1 for A or -1 for B
		' and is used to sign the eccentricity, the uplift moment and the overturning moment.
		If Eb_1 <= Eb_2 Then
			Mt = M1
			e_borde = Eb_1
			SoF_Vuelco = 1
		Else
			Mt = M2
			e_borde = Eb_2
			SoF_Vuelco = -1
		End If
		
		
		p_eb_0.Text = Format(Eb_1, "0.###")
		p_eb_1.Text = Format(Eb_2, "0.###")
		
		
		' Eccentricity from the centre, e.g. length 3 and edge distance 1.2 give 0.3, with its
		' sign following the governing edge.
		E_Nula = L_Zap / 2 - e_borde
		E_Nula = E_Nula * SoF_Vuelco
		
		p_eo.Text = Format(E_Nula, "0.###")
		
		
		' Uplift moment about the governing edge: the total uplift acting at mid-length plus the
		' gradient moment signed by the edge.
		Subpr_Ms = Subpresion * L_Zap / 2 + Subpr_Ms * SoF_Vuelco
		
		P_Ms.Text = Format(Subpr_Ms, "0.0")
		
		Dim M_Muro As Double
		M_Muro = M_Espalda * SoF_Vuelco + Subpr_Ms
		
		
		' A non-positive overturning moment cannot tip the footing, so 999 stands for an unbounded
		' factor and the moment is shown as ---.
		If M_Muro > 0 Then
			cdsv = Mt / M_Muro
			H_Vuelvo2 = Format(Math.Abs(M_Espalda), "0.0")
		Else
			H_Vuelvo2 = "---"
			cdsv = 999
		End If
		
		P_Mv.Text = H_Vuelvo2
		P_Me.Text = Format(Mt, "0.0")
		
		
		Select Case e_borde
			
			' A resultant on or outside the edge leaves the whole base in tension. The method
			' stops here after a redraw, skipping the sliding, punching and design moment steps.
			Case Is <= 0
				P_Tipo.ForeColor = Color.Red
				P_Tipo.Text = "Excentricidad al borde nula o negativa.  Todo a tracción, vuelco asegurado."
				P_Ta.Text = "Tracción"
				P_Tb.Text = "Tracción"
				p_tm.Text = "--"
				m_vuelco.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
				m_vuelco.Text = "MAL"
				p_cdsv.Text = "--"
				P_I.Invalidate()
				Exit Sub
				
				
			Case Else
				P_Tipo.ForeColor = Color.DarkBlue
				
				' A resultant at least L/3 from the edge lies in the middle third. With Nt 60, a 3
				' x 2 plan and E 0.3, the 10 t/m² mean becomes 16 and 4 t/m², and the division by
				' 10 turns these into 1.6 and 0.4 kp/cm².
				If e_borde >= L_Zap / 3 Then
					P_Tipo.Text = "Ley trapecial, resultante DENTRO de Núcleo Central"
					tmax = Nt / (L_Zap * A_Zap)
					tmax = tmax * (1 + 6 * E_Nula / L_Zap)
					tmax = tmax / 10
					tmin = Nt / (L_Zap * A_Zap)
					tmin = tmin * (1 - 6 * E_Nula / L_Zap)
					tmin = tmin / 10
					
				Else
					P_Tipo.Text = "Ley triangular, resultante FUERA de Núcleo Central"
					' Outside the middle third the pressure is a triangle 3·e_borde long peaking
					' at 2Nt/(3·e_borde·A), e.g. Nt 60, e_borde 0.8 and A 2 give 2.5 kp/cm².
					Tens_1 = (2 * Nt / 3) / e_borde / 10
					Tens_1 = Tens_1 / A_Zap
					
					' The triangle's peak sits under the governing edge, so edge A gets it when
					' SoF_Vuelco is 1 and edge B otherwise.
					If SoF_Vuelco = 1 Then
						tmax = Tens_1
						tmin = 0
					Else
						tmin = Tens_1
						tmax = 0
					End If
				End If
		End Select
		
		P_Ta.Text = Format(tmax, "0.###")
		P_Tb.Text = Format(tmin, "0.###")
		
		t_med = (tmax + tmin) / 2
		p_tm.Text = Format(t_med, "0.###")
		
		p_cdsv.Text = Format(cdsv, "0.00")
		
		' An overturning factor below 2 fails the check.
		If cdsv < 2 Then
			m_vuelco.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
			m_vuelco.Text = "MAL"
		Else
			m_vuelco.ForeColor = ColorTranslator.FromOle(RGB(255, 255, 255))
			m_vuelco.Text = "OK"
		End If
		
		' The horizontal force can be negative, so the factor is judged by absolute value, with
		' 1.5 as the limit.
		cdsd = Desliz(Nt, N_Espalda, Subpresion)
		p_sfh.Text = Format(N_Espalda, "0.00")
		P_cdsd.Text = Format(Math.Abs(cdsd), "0.00")
		
		If Math.Abs(cdsd) < 1.5 Then
			M_Desliz.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
			M_Desliz.Text = "MAL"
		Else
			M_Desliz.ForeColor = ColorTranslator.FromOle(RGB(255, 255, 255))
			M_Desliz.Text = "OK"
		End If
		
		
		If Mayorada Then
			
			' Stresses are multiplied back by 10 into t/m² before being passed to the design
			' moment routines, and only in the factored pass.
			MDi = MD_inf(L_Zap, A_Zap, C_Zap, A_Muro, tmax * 10, tmin * 10, _
				Sd, Si, e)
			
			P_Mdi.Text = Format(MDi, "0.00")
			
			MDs = Md_sup(L_Zap, A_Zap, C_Zap, A_Muro, tmax * 10, tmin * 10, _
				Sd, Si, e)
			
			P_Mds.Text = Format(MDs, "0.00")
			
		End If
		
		
		fck = EHE_Mat.Hormigon.fck_Nmm2 / gl_g * 100 'a kg/cm2
		GammaC = EHE_Mat.Hormigon.GammaC_Persistente
		
		Muro_Pila = O_Muro_0.Checked
		' The last five arguments are read back after the call and displayed as punching surface,
		' shear, shear stress, concrete shear strength and safety factor.
		Call Punzona(Muro_Pila, tmax, tmin, L_Zap, A_Zap, C_Zap, A_Muro, fck, GammaC, _
		PunSup, Vp, Rasante, t_Cort_Hormigon, Pun)
		
		P_SP.Text = Format(PunSup, "0.00")
		P_Vp.Text = Format(Vp, "0.00")
		P_Th.Text = Format(Rasante, "0.00")
		P_Fc.Text = Format(t_Cort_Hormigon, "0.00")
		P_Gp.Text = Format(Pun, "0.00")
		
		' A factor above 2 passes. Otherwise the verdict is Armar when the shear stress is below
		' 1.5 times the concrete shear strength, and Canto when it is not.
		If Pun > 2 Then
			M_Punz.ForeColor = ColorTranslator.FromOle(RGB(255, 255, 255))
			M_Punz.Text = "OK"
		Else
			M_Punz.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
			If Rasante < (3 * t_Cort_Hormigon / 2) Then
				M_Punz.Text = "Armar"
			Else
				M_Punz.Text = "Canto"
			End If
		End If
		
		' The group caption names the governing edge, matching the overturning results shown
		' inside it.
		Select Case SoF_Vuelco
			
			Case -1
				
				GrVuelco.Text = "Comprobación vuelco (B)"
				
			Case 1
				
				GrVuelco.Text = "Comprobación vuelco (A)"
				
			Case Else
				
				GrVuelco.Text = "Comprobación vuelco"
			
		End Select
		
		' Only the unfactored pass repaints the drawing, so one user-triggered calculation redraws
		' it once.
		If Mayorada = False Then P_I.Invalidate()
		
		Exit Sub
		
L2:
		' Resume Next continues with the statement after the failing one, so later outputs are
		' still computed after an error is shown.
		MsgBox(Err.Description)
		Resume Next
	End Sub
	
	''' <summary>
	''' Returns friction coefficient times net vertical force (total minus uplift) over horizontal
	''' force. Zero horizontal force gives 999, meaning sliding cannot occur. An exception shows the
	''' message and the function returns 0.
	''' </summary>
	Private Function Desliz(ByRef Nt As Double, ByRef Q As Double, ByRef Subpr As Double) As Double
		Try
			
			If Q = 0 Then
				Desliz = 999
				Exit Function
			End If
			
			Dim Nt_Subpresion As Double = Nt - Subpr
			
			Dim Fi As Double = T_Fi.Text.A_Double
			
			
			Desliz = Fi * Nt_Subpresion / Q
			
		Catch ex As Exception
			MsgBox(ex.ToString)
			
		End Try
	End Function
	
	
	
End Class
