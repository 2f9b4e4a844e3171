' Implements the load-editing part of the FHipo form: it sets up the form, picks the opening tab,
' and moves the selected bar load between the structure's load states and the editor text boxes. A
' list item's Name carries the load's ordinal, as in "N12". DimeNumeroOrden reads that ordinal
' back, and the fill, update and delete routines use it to index
' Estr.ColEstados(Est).ColCargasBarra. The shared Orden field holds the ordinal being edited.
' VaciarEd resets Orden to 0, and BorrarBarra treats 0 as "nothing selected".
Imports TallaVik

Partial Public Class FHipo
	Inherits System.Windows.Forms.Form

	Public WithEvents _LVEnv_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LVEnv_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LVEnv_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LVEnv_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
	Public WithEvents ListEnvol As System.Windows.Forms.ListBox

	Public WithEvents ListEstados As System.Windows.Forms.ListBox
	Public WithEvents LVEst As System.Windows.Forms.ListView
	Public WithEvents _LVEst_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LVEst_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LVEst_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LVEst_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LVEst_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LVEst_ColumnHeader_6 As System.Windows.Forms.ColumnHeader

	Public WithEvents _l_l_3 As System.Windows.Forms.Label
	Public WithEvents _l_l_2 As System.Windows.Forms.Label
	Public WithEvents _l_l_1 As System.Windows.Forms.Label
	Public WithEvents _l_l_0 As System.Windows.Forms.Label
	Public WithEvents ChSegundoOrden As System.Windows.Forms.CheckBox
	Public WithEvents CoTipoCombi As System.Windows.Forms.ComboBox

	Public WithEvents ChDimPilares As System.Windows.Forms.CheckBox
	Public WithEvents LTipo As System.Windows.Forms.Label

	Public WithEvents LvCombi As System.Windows.Forms.ListView
	Public WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Public WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Public WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
	Public WithEvents ChZapatas As System.Windows.Forms.CheckBox

	Private Sub FHipo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Try
			' The helpers are attached to the whole form, so every child control gets
			' select-on-enter, Enter-as-Tab and comma correction.
			_Eventos = New MITEVEX.Form.__Eventos
			_Eventos.Enter_SelectAll(Me)
			_Eventos.KeyDown_TabConEnter(Me)
			_Eventos.KeyPress_CorrigeComa(Me, False)

			'Direcciones
			CoCargaNudoDir.Items.Add("PX")
			CoCargaNudoDir.Items.Add("PY")
			CoCargaNudoDir.Items.Add("PZ")
			CoCargaNudoDir.Items.Add("MX")
			CoCargaNudoDir.Items.Add("MY")
			CoCargaNudoDir.Items.Add("MZ")
			' Index 2 is the third entry, "PZ", so node loads start on that direction.
			CoCargaNudoDir.SelectedIndex = 2
			TSB_Editar.Checked = False
			TSB_Acciones.Checked = False
			' When the structure is already calculated, every control that creates, edits or
			' deletes states and loads is disabled, so the loaded data can only be viewed.
			If Estr.EstaCalculada Then
				TSB_EstadosNuevo.Enabled = False
				TSB_EstadosEditar.Enabled = False
				TSB_EstadosBorrar.Enabled = False
				TSB_EstadosTipos.Enabled = False
				TSB_ActSeleccion.Enabled = False
				TSB_BorrarSeleccion.Enabled = False
				_BBorrarCN_0.Enabled = False
				b_act_n.Enabled = False
				_B_Borrar_0.Enabled = False
				b_act.Enabled = False
				TSB_Editar.Enabled = False
			End If

			' z_TipoDefecto chooses the opening tab. Only tab 0 fills the state list and may
			' preselect an element. A node number takes priority over a bar number when both are
			' positive.
			Select Case z_TipoDefecto
				Case 0
					TabC.SelectedIndex = 0
					RellenaListaEstados()
					If z_Nudo > 0 Then
						TSB_Acciones.Checked = True
						RaNudos.Checked = True
						TNumeroElemento.Text = z_Nudo.ToString
					ElseIf z_Barra > 0 Then
						TSB_Acciones.Checked = True
						RaBarras.Checked = True
						TNumeroElemento.Text = z_Barra.ToString
					End If
				Case 1
					TabC.SelectedIndex = 1
				Case 2
					TabC.SelectedIndex = 2
				Case 3
					TabC.SelectedIndex = 3
			End Select

			'Tipo
			CoTipoCombi.Items.Add("")
			CoTipoCombi.Items.Add("ELU-Permanente")
			CoTipoCombi.Items.Add("ELU-Transitorio")
			CoTipoCombi.Items.Add("ELU-Accidental")
			CoTipoCombi.Items.Add("ELU-Sísmico")
			CoTipoCombi.Items.Add("ELS-Poco_probable")
			CoTipoCombi.Items.Add("ELS-Frecuente")
			CoTipoCombi.Items.Add("ELS-Cuasipermanente")
			CoTipoCombi.SelectedIndex = 0

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
		' This line sits outside the Try, so it still runs if a step above throws.
		ChSegundoOrden.Visible = True
	End Sub


	''' <summary>
	''' Strips one leading "N" and converts the rest, so "N12" gives 12. If Name is empty, Substring
	''' throws; the error is shown and the function returns its default of 0.
	''' </summary>
	Private Function DimeNumeroOrden(ByRef LI As ListViewItem) As Integer
		Try
			Dim S As String = LI.Name
			If S.Substring(0, 1) = "N" Then S = S.Substring(1)
			Return S.A_Integer(False)
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	Private Function RellenarDatosElemento(ByVal LI As ListViewItem) As Boolean
		Try
			' Every exit path that is not explicit, including the Catch, returns False.
			RellenarDatosElemento = False

			' The editor is cleared first, which also sets Orden to 0. A Nothing item therefore
			' leaves no stale selection behind.
			VaciarEd()

			If LI Is Nothing Then Return False
			ToolTip1.SetToolTip(p_barra, LI.Name)
			ToolTip1.SetToolTip(P_Nudo, LI.Name)

			Orden = DimeNumeroOrden(LI)

			Dim Est As Integer = DimeEstado()
			If RaNudos.Checked Then
				Dim TipoC As Integer = DimeDireccionCargaNudo()
				' The node branch also passes the direction read from the radio buttons. The bar
				' branch needs only the state and the ordinal.
				Rellena_Carga_Nudo(Est, TipoC, Orden)
			Else
				Rellena_carga_barra(Est, Orden)
			End If

			Return True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	Private Function Actualiza_Carga_Barra(ByVal Est As Integer, ByVal I As Integer) As Boolean
		Try
			' A bar number of 0 (blank or not numeric) leaves the function without writing
			' anything, and it returns False.
			Dim NumB As Integer = t_barra.Text.A_Integer(False)
			If NumB = 0 Then Exit Function
			With Estr.ColEstados(Est).ColCargasBarra(I)
				.Barra = NumB
				' The values are stored through the string properties sV1, sV2, sL1 and sL2, not
				' the numeric ones that Rellena_carga_barra reads.
				.sV1 = t_v1.Text
				.sV2 = t_v2.Text
				.sL1 = t_l1.Text
				.sL2 = t_l2.Text
				.Direccion = t_dir.Text.A_Integer(False)
			End With
			Estr.HayCambios = True
			' The list is rebuilt so it shows the edited values.
			RellenarListaCargas()
			Return True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function


	Private Function BorrarBarra(ByVal Seleccion As Boolean) As Boolean
		Dim NumOrd, Est As Integer
		Try
			Est = DimeEstado()
			' A state number of 0 or less is rejected before any collection is touched.
			If Est <= 0 Then
				MsgBox("¿Estado?")
				Exit Function
			End If
			If Not Seleccion Then
				If Orden = 0 Then
					MsgBox("Nada que borrar!")
				Else
					Estr.ColEstados(Est).ColCargasBarra.Remove(Orden)
					RellenarListaCargas()
					VaciarEd()
					Estr.HayCambios = True
				End If
			Else

				If MsgBox("¿Está seguro de que desea borrar las cargas seleccionadas?", MsgBoxStyle.YesNo) = vbYes Then
					VaciarEd()
					Dim I As Integer = 0
					For Each LI As System.Windows.Forms.ListViewItem In LVCargas.SelectedItems
						NumOrd = DimeNumeroOrden(LI)
						' Each removal shifts the later loads' ordinals down by one. The loop
						' below renames the remaining items to match, so the next selected item
						' still points at its own load. For example, with N2 and N5 selected,
						' removing 2 renames N5 to N4, and 4 is removed next.
						Estr.ColEstados(Est).ColCargasBarra.Remove(NumOrd)
						LVCargas.Items.Remove(LI)
						For k As Integer = 0 To LVCargas.Items.Count - 1
							Dim Num As Integer = DimeNumeroOrden(LVCargas.Items.Item(k))
							If Num > NumOrd Then LVCargas.Items.Item(k).Name = "N" & Num - 1
						Next
						I += 1
						Estr.HayCambios = True
					Next LI
					MsgBox(I & " CARGAS BORRADAS")
					RellenarListaCargas()
				End If
			End If
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function


	Private Function Rellena_carga_barra(ByVal Est As Integer, ByVal I As Integer) As Boolean
		Try
			' An ordinal of 0 or less means no load is chosen, so the editor is cleared instead of
			' being indexed.
			If I <= 0 Then
				VaciarEd()
			Else
				With Estr.ColEstados(Est).ColCargasBarra(I)
					' An empty format string gives the value's default text form.
					t_barra.Text = Format(.Barra, "")
					t_v1.Text = Format(.V1, "")
					t_v2.Text = Format(.V2, "")
					t_l1.Text = Format(.L1, "")
					t_l2.Text = Format(.L2, "")
					t_dir.Text = Format(.Direccion, "")
				End With
			End If
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function


	Private Function VaciarEd() As Boolean
		Try
			ToolTip1.SetToolTip(p_barra, "")
			ToolTip1.SetToolTip(P_Nudo, "")
			' Orden = 0 marks that no load is being edited.
			Orden = 0
			t_barra.Text = ""
			t_v1.Text = ""
			t_v2.Text = ""
			t_dir.Text = ""
			t_l1.Text = ""
			t_l2.Text = ""
			' The node fields are cleared here as well, so one call empties both the bar and node
			' editors.
			t_nudo.Text = ""
			t_v.Text = ""
			Return True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function


	Private Function DimeDireccionCargaNudo() As Integer
		Try

			' The first checked button wins, in the order 1 to 6. "All" gives 0, and if nothing is
			' checked the function falls through and also returns 0.
			If _o_d_1.Checked Then Return 1
			If _o_d_2.Checked Then Return 2
			If _o_d_3.Checked Then Return 3
			If _o_d_4.Checked Then Return 4
			If _o_d_5.Checked Then Return 5
			If _o_d_6.Checked Then Return 6
			If RaCargasNudoTodas.Checked Then Return 0
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try

	End Function
	Private Function DimeTipoCargaBarra() As Integer
		Try
			' The first checked of eight buttons gives its number, from 1 to 8. If none is checked
			' the function returns the default 0.
			If _o_t_1.Checked Then Return 1
			If _o_t_2.Checked Then Return 2
			If _o_t_3.Checked Then Return 3
			If _o_t_4.Checked Then Return 4
			If _o_t_5.Checked Then Return 5
			If _o_t_6.Checked Then Return 6
			If _o_t_7.Checked Then Return 7
			If _o_t_8.Checked Then Return 8
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try

	End Function

End Class
