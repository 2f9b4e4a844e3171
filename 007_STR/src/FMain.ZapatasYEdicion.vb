' Handles menu, context-menu and scroll-bar events of the main form. Each handler works on the
' shared Estruct model and usually calls Redibujar afterwards so the drawing shows the change. The
' handlers cover copying the drawing, listing loads on a node or bar, joining selected bars,
' rotating the view (which recomputes the nodes' 2D projection), and footing tasks: parameters,
' generation, sizing, renaming, type assignment and deletion. Most handlers wrap their work in Try
' and pass any exception to MITEVEX.Util.MostrarError, so a failure shows a dialog instead of
' escaping the event. Footing sizing needs the structure to be calculated first.
Option Strict Off
Option Explicit On 
Imports System.Math
Imports ZalmeLix.Licencia
Imports TallaVik.Extensiones
Imports SelraTra

Partial Public Class FMain
	Inherits System.Windows.Forms.Form

#Region "Edición"

	''' <summary>
	''' Runs each time the menu drops down, so the export and matrix-result entries and their
	''' separators follow Estruct.EstaCalculada at that moment without separate bookkeeping.
	''' </summary>
	Private Sub ImprimirMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirMenuItem.DropDownOpening
		Try
			Dim hayResultados As Boolean = Estruct.EstaCalculada
			ExportarResultadosAArchivoMenuItem.Visible = hayResultados
			ExportarResultadosArchivoSeparador.Visible = hayResultados
			ResultadosMatricialMenuItem.Visible = hayResultados
			ResultadosMatricialSeparador.Visible = hayResultados

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub CopiarDibujoActualMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarDibujoActualMenuItem.Click
		Try
			' When no structure is loaded, nothing is copied and no message is shown.
			If Not Estruct Is Nothing Then
				Clipboard.SetDataObject(Estruct.Imagen)
			End If
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub OpcionesDesplazarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpcionesDesplazarMenuItem.Click
		' The menu item and the toolbar button share one state; clicking the menu flips the
		' button's check mark.
		TS_DesplazarVentana.Checked = Not TS_DesplazarVentana.Checked
	End Sub

	Private Sub TSM_CargasNudo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_CargasNudo.Click
		Try
			' The context menu's Tag holds the clicked node number as text; when it is Nothing the
			' menu was opened without a node and nothing happens.
			If Not Me.NudoContextMenu.Tag Is Nothing Then
				Dim n As Integer = Me.NudoContextMenu.Tag.ToString.a_Integer(False)
				' The node number goes in the first argument with 0 in the second; the bar handler
				' below does the opposite, so the argument position selects the element kind.
				Me.Estruct.MostrarListaEstados(n, 0)
				Me.Redibujar()
			End If

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	'Aparece al pulsar click derecho en una barra
	Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_CargasBarra.Click
		Try
			If Not Me.BarraContextMenu.Tag Is Nothing Then
				' The bar number is read from the Tag as text, in the same way as the node menu.
				Dim i_barra As Integer = Me.BarraContextMenu.Tag.ToString.a_Integer(False)
				Me.Estruct.MostrarListaEstados(0, i_barra)
				Redibujar()
			End If

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub WebStrMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebStrMenuItem.Click
		' If the browser fails to open, the exception is dropped without a message, unlike the
		' other handlers.
		Try
			MITEVEX.App.AbrirNavegador("https://www.empresa.example", True)
		Catch ex As Exception

		End Try
	End Sub

	Private Sub RaP_Apoyos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaP_Apoyos.CheckedChanged
		Exit Sub
	End Sub

	Private Sub ApoyosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApoyosMenuItem.Click
		' Setting Checked raises RaP_Apoyos_CheckedChanged, which returns at once, so all panel
		' updating comes from ActivarControlesPanel.
		RaP_Apoyos.Checked = True
		ActivarControlesPanel()
	End Sub

	Private Sub TSM_Activar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_Activar.Click
		Try
			MsgBox("El equipo ya está activado")
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub UnirBarrasMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnirBarrasMenuItem.Click
		Try
			' Each pass takes the lowest-numbered selected bar, then looks for the first later
			' selected bar that continues it end to end: its NNeg equals the base bar's NPos, or
			' its NPos equals the base bar's NNeg. For example, with bars 2 (nodes 5→6) and 4
			' (6→7) selected, bar 4's NNeg 6 matches ipos 6, so Barras_Unir(2, 4) runs. The
			' collection is rescanned from scratch after each join. The loop ends when that lowest
			' bar has no partner or when Barras_Unir returns False.
			While (True)
				Dim i_barra As Integer = 0
				Dim i_barra_union As Integer = 0
				Dim encontrado As Boolean = False
				For i As Integer = 1 To Estruct.ColBarras.Count
					If Estruct.ColBarras(i).Selected Then
						i_barra = i
						Exit For
					End If
				Next
				If i_barra <> 0 Then
					For i As Integer = i_barra + 1 To Estruct.ColBarras.Count
						Dim ineg = Estruct.ColBarras(i_barra).NNeg
						Dim ipos = Estruct.ColBarras(i_barra).NPos
						With Estruct.ColBarras(i)
							If .Selected Then
								If (.NNeg = ipos Or .NPos = ineg) Then
									i_barra_union = i
									encontrado = True
									Exit For
								End If
							End If
						End With
					Next i
				End If
				If encontrado Then
					If Not Estruct.Barras_Unir(i_barra, i_barra_union) Then Exit While
				Else
					Exit While
				End If
			End While
			Redibujar()
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub ZapatasParametrosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZapatasParametrosMenuItem.Click
		Try
			Estruct.Zapatas.PantallaParametros()
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try

	End Sub

	Private Sub ListaZapatasMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaZapatasMenuItem.Click
		Try
			Estruct.Zapatas.PantallaLista()
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub GenerarZapatasMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerarZapatasMenuItem.Click

		Try
			' GenerarZapatas returns a Boolean, and the view is redrawn only when it returns True.
			If Estruct.GenerarZapatas Then
				Redibujar()
			End If
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try

	End Sub

	Private Sub HS1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HS1.Scroll, VS1.Scroll
		Try
			If Estruct Is Nothing Then Exit Sub

			' One handler serves both scroll bars. The horizontal value is capped at 360
			' (longitude in degrees) and the vertical at 90 (latitude), so a value of 400 becomes
			' 360.
			Dim d1 As Double = Min(HS1.Value, 360)
			Dim d2 As Double = Min(VS1.Value, 90)

			Estruct.VA.longitud_gra = d1
			Estruct.VA.latitud_gra = d2
			ToolTip1.SetToolTip(VS1, "φ " & Format(d2, "0") & "º")
			ToolTip1.SetToolTip(HS1, "ω " & Format(d1, "0º"))

			' The view is recalculated before the nodes are transformed, so the projection that
			' follows uses the new angles.
			Estruct.VA.Calcular()

			Estruct.ColNudos_Transforma_W3d_W2d(Nothing)

			Redibujar()
			' The ruler is drawn after the redraw.
			DibujarRegla()

		Catch ex As Exception

		End Try

	End Sub

	Private Sub DimZapatasMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimZapatasMenuItem.Click
		Try
			' The parameters screen opens even when the structure is not calculated; sizing then
			' continues only if the structure is calculated and footing actions are generated
			' successfully.
			Estruct.Zapatas.PantallaParametros()
			If Estruct.EstaCalculada Then
				If Estruct.GeneraAccionesEnZapatas Then
					Estruct.Zapatas.Dimensionar_(True, False)
					Estruct.Zapatas.PantallaLista()
				Else
					MsgBox("Error generando acciones en zapatas")
				End If
			Else
				MsgBox("La estructura tiene que estar calculada para generar acciones en zapatas")
			End If

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

#End Region

#Region "Zapatas"


	Private Sub NombrarZapatasSegunEjesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NombrarZapatasSegunEjesMenuItem.Click
		Try
			Dim prefijo As String = "Z-"
			' Cancel abandons the renaming; an empty prefix leaves the bare axis names.
			If Not MITEVEX.Util.StrInputBox("Prefijo a colocar antes del nombre de los ejes:", prefijo, False, False, "", True, False, False, False) Then Exit Sub
			Dim n = 0
			' Only footings with exactly one pillar whose node is selected are renamed. A footing
			' whose axis intersection gives an empty name is skipped and not counted. For example,
			' prefix "Z-" and axis name "A1" give "Z-A1".
			For i As Integer = 1 To Estruct.Zapatas.Zapatas.Count
				Dim zapata = Estruct.Zapatas.Zapatas(i)
				If zapata.PilaresZapata.Count = 1 Then
					Dim ipilar = zapata.PilaresZapata(1).Nudo
					If Estruct.ColNudos(ipilar).Selected Then
						Dim nombrePilar = Estruct.DimeNombreEjesRefInterseccion(ipilar)
						If nombrePilar <> "" Then
							nombrePilar = prefijo & nombrePilar
							zapata.Nombre = nombrePilar
							n += 1
						End If
					End If
				End If
			Next
			MsgBox(n & " zapatas renombradas")

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub BorrarZapatasMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarZapatasMenuItem.Click
		Try
			' Zapatas_BorrarSeleccion returns how many footings were deleted; this handler does
			' not redraw the view.
			Dim n = Estruct.Zapatas_BorrarSeleccion(False)
			MsgBox(n & " zapatas borradas")

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub


	Private Sub SelZapatasAsignarTipoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelZapatasAsignarTipoMenuItem.Click
		Try
			Dim tipo = ""
			If MITEVEX.Util.StrInputBox("Tipo de zapata:", tipo, False, False, "", False, False, False, False) Then
				Dim n = 0
				For i As Integer = 1 To Estruct.Zapatas.Zapatas.Count
					Dim zapata = Estruct.Zapatas.Zapatas(i)
					' The same selection rule as renaming applies: one pillar, whose node is
					' selected.
					If zapata.PilaresZapata.Count = 1 Then
						Dim ipilar = zapata.PilaresZapata(1).Nudo
						If Estruct.ColNudos(ipilar).Selected Then
							zapata.TipoZapata = tipo
							n += 1
						End If
					End If
				Next
				MsgBox(n & " zapatas renombradas")
			End If

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub
#End Region

#Region "Menús de arriba"

#Region "Datos"


	Private Sub ParametrosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosMenuItem.Click
		Try
			' The phase is reset to the initial one before the parameters screen opens, and the
			' node-count label is refreshed after the screen returns.
			Cambiar_Fase(FaseSTR.Fase0_Inicial)
			Estruct.MostrarPantallaParametros()
			LInfo2.Text = "Nº nudos: " & Me.Estruct.ColNudos.Count
			Redibujar()
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub


	Private Sub MostrarPanelIzquierdoMenuItem_Click(
				ByVal sender As System.Object, ByVal e As System.EventArgs
		) Handles MostrarPanelIzquierdoMenuItem.Click

	End Sub


#End Region

#End Region

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Designer components are released only when disposing is True; the base Dispose always
		' runs.
		If disposing AndAlso components IsNot Nothing Then components.Dispose()
		MyBase.Dispose(disposing)
	End Sub

End Class
