' Edits the prestress loads that the current load state applies to one chosen bar, keeping a list,
' a set of text boxes and a drawing in step. Typing a bar number sets the bar and its length, and
' Rellena_Lista rebuilds the list from that state's bar loads, remembering which load each row
' stands for. Picking a row makes that load the current one, and rellena_tramo copies its force
' and end coordinates into the text boxes. Edits in those boxes are written straight back to the
' load, and the list is rebuilt. Dib_Pret draws the bar and its prestress lines whenever the panel
' repaints; Estr must be set before the form loads, since Load reads the current state from it.
Imports TallaVik
Imports EVROLIN

Public Class FPretensado
Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Structure being edited; the form reads and changes its load states and bars directly, so
    ''' there is no separate save step.
    ''' </summary>
    Public Estr As ClEstructura
    ''' <summary>
    ''' Number of the load state being edited, taken once at Load from the structure's current
    ''' hypothesis.
    ''' </summary>
    Dim _Est As Integer
    Dim _Barra As Integer
    ''' <summary>
    ''' 1-based index of the selected load inside the state's ColCargasBarra, not a list row; 0
    ''' means no load is selected and the data boxes are disabled.
    ''' </summary>
    Dim _Tramo As Integer
    ''' <summary>
    ''' Length of the current bar, used as the upper limit for the x coordinates; 0 while no bar is
    ''' chosen.
    ''' </summary>
    Dim _Lb As Double
    ''' <summary>
    ''' True while rellena_tramo fills the text boxes, so their TextChanged handlers do not write
    ''' the values back into the load.
    ''' </summary>
    Dim _Rellenando As Boolean
    ''' <summary>
    ''' Maps each list row to its load index; row 0 is the header, so for loads 1 (another bar), 2
    ''' and 3 (this bar) rows 1 and 2 hold 2 and 3.
    ''' </summary>
    Dim _TR_FILA() As Integer
    Dim _Eventos As MITEVEX.Form.__Eventos


    Private Sub b_borrar_tramo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BBorrarTramo.Click
        Try
            If (_Tramo <> 0) And (_Est > 0) Then
                ' Removing goes by position in the collection, so the index must still exist.
                If _Tramo <= Estr.ColEstados.Item(_Est).ColCargasBarra.Count Then 'No se ha borrado el último
                    Estr.ColEstados.Item(_Est).ColCargasBarra.Remove(_Tramo)
                    Rellena_Lista(_Est, _Barra)
                    ' Selecting the last row fires SelectedIndexChanged, which picks up the new
                    ' current load; if only the header is left, row 0 is selected and that handler
                    ' clears the selection.
                    If l_tr.Items.Count > 0 Then l_tr.SelectedIndex = (l_tr.Items.Count - 1)
                End If
            Else
                Beep()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

	Private Sub b_cerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles b_cerrar.Click
        Me.Close()
    End Sub

    Private Sub b_g_t_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles b_g_t.Click
        Try
            ' The parabola dialog needs a bar with a real length.
            If _Barra = 0 Then MsgBox("La barra no puede ser cero") : Exit Sub
            If _Lb = 0.0# Then MsgBox("Longitud Barra = 0") : Exit Sub

            Dim frm As New FPretensadoParabola
            frm.Estr = Estr
            frm.FPreten = Me
            frm.ShowDialog()

            ' The dialog may have added or changed loads, so the list is rebuilt from the model.
            Rellena_Lista(_Est, _Barra)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub b_n_t_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles b_n_t.Click
        Try
            If _Est = 0 Then Beep() : Exit Sub
            If _Barra <= 0 Then
                MsgBox("Elija un nº de barra.")
                Exit Sub
            End If

            ' Appends an all-zero prestress load for the chosen bar in the current state.
            Estr.ColEstados.Item(_Est).ColCargasBarra.Add(Estr, _Barra, 0, CCargaBarra.TiposCarga.Pretensado, "", "", "", "", 0.0#, "")
            ' Makes the new load current, so Rellena_Lista finds it (i = _Tramo) and selects its
            ' row.
            _Tramo = Estr.ColEstados.Item(_Est).ColCargasBarra.Count
            Rellena_Lista(_Est, _Barra)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub f_preten_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            _Eventos = New MITEVEX.Form.__Eventos
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)
            _Eventos.KeyPress_CorrigeComa(Me, False)

            ' The state is fixed for the form's whole life; switching hypothesis needs the form
            ' reopened.
            _Est = Estr.HipotesisActualNumero
            LEstado.Text = "Estado nº: " & CStr(_Est) & ", " & Estr.ColEstados.Item(_Est).Nombre
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub l_tr_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l_tr.SelectedIndexChanged
        Try
            ' Row 0 is the column header and -1 is no selection; both leave no load selected.
            If l_tr.SelectedIndex > 0 Then
                _Tramo = _TR_FILA(l_tr.SelectedIndex)
                GrDatos.Enabled = True
                BBorrarTramo.Enabled = True
            Else
                _Tramo = 0
                GrDatos.Enabled = False
                BBorrarTramo.Enabled = False
            End If
            rellena_tramo()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

	Private Sub Rellena_Lista(ByVal Est As Integer, ByVal Barra As Integer)
		Dim txt As String
		Dim texto_stmp As String
		Dim Fin As Integer

		Try
			' Two elements are enough to start, because the array grows with ReDim Preserve as
			' rows are added.
			ReDim _TR_FILA(1)
			l_tr.Items.Clear()
			If Est <= 0 Then Exit Sub
			If Barra <= 0 Then Exit Sub
			If Est > Estr.ColEstados.Count Then Exit Sub
			If Barra > Estr.ColBarras.Count Then Exit Sub

			' Header row with fixed 11-character columns, so the data rows below line up with it
			' in the list.
			texto_stmp = ("P(" & Estr.Ud_Fza & ")").STR_PonEspacios(11, False, False) &
			             "x1".STR_PonEspacios(11, True, False) &
			             "z1".STR_PonEspacios(11, True, False) &
			             "x2".STR_PonEspacios(11, True, False) &
			             "z2".STR_PonEspacios(11, True, False)
			l_tr.Items.Add(texto_stmp)

			Dim j As Integer = 0
			With Estr.ColEstados.Item(Est)
				For i As Integer = 1 To .ColCargasBarra.Count
					With .ColCargasBarra.Item(i)
						If .Tipo = CCargaBarra.TiposCarga.Pretensado Then
							If .Barra = Barra Then
								' Column order matches the header: force, then x1 (L1), z1 (L2),
								' x2 (V1), z2 (V2).
								txt = Format(.Fpret, "")
								Dim l1 As String = Format(.L1, Estr.Sesion.FmtDistancia)
								Dim l2 As String = Format(.L2, Estr.Sesion.FmtDistancia)
								Dim v1 As String = Format(.V1, Estr.Sesion.FmtDistancia)
								Dim v2 As String = Format(.V2, Estr.Sesion.FmtDistancia)
								texto_stmp = txt.STR_PonEspacios(11, True, False) &
								       l1.STR_PonEspacios(11, True, False) &
								       l2.STR_PonEspacios(11, True, False) &
								       v1.STR_PonEspacios(11, True, False) &
								       v2.STR_PonEspacios(11, True, False)
								l_tr.Items.Add(texto_stmp)

								j += 1
								ReDim Preserve _TR_FILA(j)
								_TR_FILA(j) = i

								' Remembers the row of the current load so that it is selected
								' again after the rebuild; Fin stays 0 if that load is not shown.
								If i = _Tramo Then Fin = l_tr.Items.Count - 1
							End If
						End If
					End With
				Next
			End With
			' Setting SelectedIndex triggers l_tr_SelectedIndexChanged, which refreshes the text
			' boxes from that load.
			If Fin > 0 Then l_tr.SelectedIndex = Fin

			p_p.Invalidate()
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub rellena_tramo()
		Try
			LTramo.Text = Format(_Tramo, "")

			' The flag must be set before the text assignments below, because each one fires its
			' TextChanged handler.
			_Rellenando = True
			If _Tramo <> 0 Then
				' _T_1_0/_T_1_1 hold the start point x1, z1, and _t_2_0/_t_2_1 hold the end point
				' x2, z2.
				With Estr.ColEstados.Item(_Est).ColCargasBarra.Item(_Tramo)
					t_pp.Text = CStr(.Fpret)
					_T_1_0.Text = CStr(.L1)
					_T_1_1.Text = CStr(.L2)
					_t_2_0.Text = CStr(.V1)
					_t_2_1.Text = CStr(.V2)
				End With
			Else
				t_pp.Text = ""
				_T_1_0.Text = ""
				_T_1_1.Text = ""
				_t_2_0.Text = ""
				_t_2_1.Text = ""
			End If

			p_p.Invalidate()

			_Rellenando = False
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub T_1_TextChanged(ByVal Sender As System.Object, ByVal eventArgs As System.EventArgs) Handles _T_1_1.TextChanged, _T_1_0.TextChanged
		Try
			' Without a selected load nothing may be typed; the box is emptied and nothing is
			' stored.
			If _Tramo <= 0 Then CType(Sender, TextBox).Text = "" : Exit Sub
			If Ajustar_Rango(_T_1_0, 0, _Lb) = False Then Exit Sub
			' Keeps the end no earlier than the start, e.g. x1 = 4 with x2 = 2 sets x2 to 4; that
			' assignment also fires t_2_TextChanged, which stores V1 itself.
			If _t_2_0.Text.A_Double(False) < _T_1_0.Text.A_Double(False) Then _t_2_0.Text = _T_1_0.Text
			If Not _Rellenando Then
				' Names are upper-cased so that mixed-case control names such as _t_2_0 match the
				' labels.
				Select Case CType(Sender, TextBox).Name.ToUpper
					Case "_T_1_0"
						' The values are stored through the string properties sL1/sL2, which take
						' the raw text.
						Estr.ColEstados.Item(_Est).ColCargasBarra.Item(_Tramo).sL1 = _T_1_0.Text
					Case "_T_1_1"
						Estr.ColEstados.Item(_Est).ColCargasBarra.Item(_Tramo).sL2 = _T_1_1.Text
				End Select
				Rellena_Lista(_Est, _Barra)
			End If
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub t_2_TextChanged(ByVal Sender As System.Object, ByVal eventArgs As System.EventArgs) Handles _t_2_1.TextChanged, _t_2_0.TextChanged
		Try
			If _Tramo <= 0 Then CType(Sender, TextBox).Text = "" : Exit Sub


			If Not _Rellenando Then
				Select Case CType(Sender, TextBox).Name.ToUpper
					Case "_T_2_0"
						Estr.ColEstados.Item(_Est).ColCargasBarra.Item(_Tramo).sV1 = _t_2_0.Text
					Case "_T_2_1"
						Estr.ColEstados.Item(_Est).ColCargasBarra.Item(_Tramo).sV2 = _t_2_1.Text
				End Select
				Rellena_Lista(_Est, _Barra)
			End If
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub t_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _t_2_1.Leave, _t_2_0.Leave
		Try
			' On leaving either end box, x2 is kept between x1 and the bar length; any error here
			' is ignored so focus can move on.
			Ajustar_Rango(_t_2_0, _T_1_0.Text.A_Double(False), _Lb)
		Catch ex As Exception
		End Try
	End Sub

	Private Sub t_ib_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TBarra.TextChanged
        Try
            ' The bar number must lie between 0 and the number of bars; if it does not, the
            ' previous bar stays.
            If Ajustar_Rango(TBarra, 0, Estr.ColBarras.Count) = False Then Exit Sub

            _Barra = TBarra.Text.A_Integer(False)
            ' Any nonzero number counts as True here.
            If _Barra Then
                _Lb = Estr.ColBarras.Item(_Barra).L
                LLong.Text = "L = " & CStr(_Lb)
                Rellena_Lista(_Est, _Barra)
            Else
                _Lb = 0.0#
            End If
            p_p.Invalidate()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

	Private Sub t_pp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_pp.TextChanged
        Try
            If (_Tramo <= 0) Or (_Est <= 0) Then t_pp.Text = "" : Beep() : Exit Sub
            If _Tramo > Estr.ColEstados.Item(_Est).ColCargasBarra.Count Then Beep() : Exit Sub
            If Not _Rellenando Then
                ' The force is stored as a number at once, and the list is rebuilt so its row
                ' shows the new value.
                Estr.ColEstados.Item(_Est).ColCargasBarra.Item(_Tramo).Fpret = t_pp.Text.A_Double(False)
                Rellena_Lista(_Est, _Barra)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the outline of the bar scaled to the clip area, its axis, the local x and z arrows,
    ''' and one line per prestress load of bar Ib in state Est, with load Tramo drawn thicker.
    ''' </summary>
    Public Function Dib_Pret(ByRef SD As System.Drawing.Graphics, ByVal Est As Integer, ByVal Ib As Integer, ByVal Tramo As Integer, Optional ByRef XOri As Single = 0.0!, Optional ByRef ZOri As Single = 0.0!, Optional ByRef Escala As Double = 0.0#) As Boolean

        Dim Hs As Double
        Dim F1 As System.Drawing.Font = Nothing
        Dim pen As Drawing.Pen = Nothing

        Try
            F1 = New System.Drawing.Font("Courier New", 8)

            Dim r As System.Drawing.Rectangle

            ' Leaving through GoTo from inside Try still runs Finally, so the font created above
            ' is disposed.
            If Ib = 0 Then GoTo Salir
            Dim lng As Double = Estr.ColBarras.Item(Ib).L
            If lng = 0.0# Then GoTo Salir

            Dim Width As Single = SD.ClipBounds.Width
            Dim Height As Single = SD.ClipBounds.Height
            With Estr.ColBarras.Item(Ib)
                Dim SECC As Integer = .Seccion
                If SECC > 0 And SECC <= Estr.ColSeccion.Count Then
                    ' The drawn depth is the section's maximum depth; 0.6 is used when the bar has
                    ' no valid section or the depth is 0.
                    Hs = Estr.ColSeccion.Item(SECC).CantoMax(0, 0, 0)
                End If
            End With
            If Hs = 0.0# Then Hs = 0.6

            r = New System.Drawing.Rectangle(0, 0, SD.ClipBounds.Width, SD.ClipBounds.Height)
            ' XOri and Escala used below are those left by CentrarDibujo for a bar of length lng.
            CentrarDibujo(r, New System.Drawing.Rectangle(0, -3, lng, 3), XOri, ZOri, Escala, 0, 0.15)

            ' ZOri is then reset to the vertical middle of the area, so the bar axis is centred.
            ZOri = SD.ClipBounds.Height / 2
            pen = New System.Drawing.Pen(System.Drawing.Color.Red, 0)

            'mas perfecta
            EVROLIN.Dibujo.DibujaRectanguloR(SD, pen, XOri, ZOri - Hs / 2 * Escala, lng * Escala, Hs * Escala, False, Nothing)

            EVROLIN.Dibujo.DibujaLineaR(SD, pen, XOri, ZOri, lng * Escala, 0.0F)
            pen.Color = Estr.Sesion.ColorEjesLocales
            ' Screen y grows downward, so the z arrow points down, as do positive z values of the
            ' tendon.
            EVROLIN.Dibujo.DibujaFlecha(SD, pen, XOri, ZOri, XOri + 50.0F, ZOri, 12.0F, "x", F1)
            EVROLIN.Dibujo.DibujaFlecha(SD, pen, XOri, ZOri, XOri, ZOri + 50.0F, 12.0F, "z", F1)

            Width -= XOri * 2.0F 'La z en funcion de la escala
            'dibujo pretensado

            With Estr.ColEstados.Item(Est)
                For i As Integer = 1 To .ColCargasBarra.Count
                    With .ColCargasBarra.Item(i)
                        Dim L1, L2, V1, V2 As Double
                        Dim XI, XF, ZI, ZF As Single
                        If .Tipo = CCargaBarra.TiposCarga.Pretensado And .Barra = Ib Then
                            L1 = .L1 : L2 = .L2 : V1 = .V1 : V2 = .V2
                            ' Metres become pixels from the origin, e.g. XOri = 20 and Escala = 50
                            ' with L1 = 2 give XI = 120.
                            XI = XOri + Escala * L1
                            XF = XOri + Escala * V1
                            If i = Tramo Then
                                ' A GDI+ pen of width 0 draws one pixel wide, so only the selected
                                ' load stands out.
                                pen.Width = 3
                            Else
                                pen.Width = 0
                            End If
                            pen.Color = System.Drawing.Color.Red
                            ' Red ticks at both ends of the load reach 10% beyond the section's
                            ' top and bottom faces.
                            EVROLIN.Dibujo.DibujaLinea(SD, pen, XI, ZOri - Hs * Escala / 2 * 1.1, XI, ZOri + Hs * Escala / 2 * 1.1)
                            EVROLIN.Dibujo.DibujaLinea(SD, pen, XF, ZOri - Hs * Escala / 2 * 1.1, XF, ZOri + Hs * Escala / 2 * 1.1)
                            pen.Color = System.Drawing.Color.Blue
                            ' The blue tendon line runs from (x1, z1) to (x2, z2), with z measured
                            ' from the axis.
                            ZI = ZOri + L2 * Escala
                            ZF = ZOri + V2 * Escala
                            EVROLIN.Dibujo.DibujaLinea(SD, pen, XI, ZI, XF, ZF)
                        End If
                    End With
                Next
            End With
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            If pen IsNot Nothing Then pen.Dispose()
            If F1 IsNot Nothing Then F1.Dispose()
        End Try
Salir:
	End Function

	Private Sub p_p_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles p_p.Paint
		Try
			' The bar is read from the text box, and zero origin and scale are passed so Dib_Pret
			' refits the drawing to the panel on every repaint.
			Dim Ib As Integer = TBarra.Text.A_Integer(False)
			Dim SD As System.Drawing.Graphics = e.Graphics

			Dib_Pret(SD, _Est, Ib, _Tramo, 0, 0, 0)
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub p_p_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles p_p.Click

	End Sub
End Class
