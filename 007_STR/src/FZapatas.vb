' Collects footing options through four combo boxes, filled on load with the first item selected
' in each. The shape choice decides whether the rectangular group shows and whether placement can
' be changed; placement in turn shows or hides the eccentric group. The toolbar buttons only set
' the dialog result and close.
Imports SW.Util
Public Class FZapatas
	Private Sub FZapatas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Try
			'Combo Tipo de conexión
			CoConexion.Items.Add("In situ")
			CoConexion.Items.Add("Cáliz interior")
			CoConexion.Items.Add("Vainas")
			CoConexion.Items.Add("Cáliz exterior")
			CoConexion.SelectedIndex = 0

			'Combo Nº de pilares
			CoPilares.Items.Add("Aislada")
			CoPilares.Items.Add("Combinada")
			CoPilares.SelectedIndex = 0

			'Combo Forma
			CoForma.Items.Add("Cuadrada")
			CoForma.Items.Add("Rectangular")
			CoForma.Items.Add("Otra forma")
			' Selecting here raises the shape handler while the placement combo is still empty;
			' index 0 only enables it.
			CoForma.SelectedIndex = 0

			'Combo Ubicación
			CoUbicacion.Items.Add("Centrada")
			CoUbicacion.Items.Add("Excéntrica")
			CoUbicacion.SelectedIndex = 0
		Catch ex As Exception
		End Try
	End Sub


	Private Sub CoForma_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoForma.SelectedIndexChanged
		' Starts False, so only the Case Else path disables placement.
		Dim excentrica As Boolean
		Try
			Select Case CoForma.SelectedIndex
				Case 0
					GrRectangular.Visible = False
					excentrica = True
				Case 1
					GrRectangular.Visible = True
					excentrica = True
				Case Else
					GrRectangular.Visible = False
			End Select
			If excentrica = True Then
				CoUbicacion.Enabled = True
			Else
				' Resetting to index 0 raises the placement handler, which hides GrExc before the
				' combo is disabled.
				CoUbicacion.SelectedIndex = 0
				CoUbicacion.Enabled = False
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
		Try
			Me.DialogResult = DialogResult.OK
			Me.Close()
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
		Try
			Me.DialogResult = DialogResult.Cancel
			Me.Close()
		Catch ex As Exception
		End Try
	End Sub

	Private Sub CoUbicacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoUbicacion.SelectedIndexChanged
		Try
			' Any other index, such as -1, leaves GrExc as it was.
			Select Case CoUbicacion.SelectedIndex
				Case 0
					GrExc.Visible = False
				Case 1
					GrExc.Visible = True
			End Select
		Catch ex As Exception
		End Try
	End Sub


End Class
