' Dialog where the user picks a second PDF to append, insert or interleave into an original PDF,
' and reads the choices back through its read-only properties once it closes with OK. Loading the
' form opens a file picker at once, and the chosen file's page count fills TNPaginasInsertar. That
' count decides whether the page-range selector is shown. Aceptar checks the count and range
' before returning OK, and the window position is restored on load and saved on closing.
Imports TallaVik
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Pdf
Imports System.Drawing

Public Class FrmPdfCombinar
	Private _pInsertar As PdfDocumentProcessor
	Public ReadOnly Property RutaDocInsertar As String
		Get
			Return TDocInsertar.Text
		End Get
	End Property
	Public ReadOnly Property RangoPaginas As String
		Get
			' Index 0 means all pages, so an empty string is returned instead of whatever text is
			' still in the range box.
			If RaPaginasInsertar.SelectedIndex = 0 Then
				Return ""
			Else
				Return TRangoPaginasInsertar.Text
			End If
		End Get
	End Property

	Public ReadOnly Property PosicionPaginaInsercion As Integer
		Get
			Dim pos As Integer
			Select Case RaCriterio.SelectedIndex
				Case 0	'Anexar al final
					' Integer.MaxValue places the insertion past any real page count.
					pos = Integer.MaxValue
				Case 1	'Insertar delante de una página
					pos = TPaginaPosicionInsercion.Text.A_Integer(False)
				Case 2	'Combinar intercalando páginas
					' The interleaving start is shifted by one, so a typed 5 gives 6.
					pos = TPaginaComenzarCombinacion.Text.A_Integer(False) + 1
				Case Else
					MsgBox("Criterio incorrecto")
					pos = Integer.MaxValue
			End Select
			' Clamps the result so that a typed 0 or a negative value becomes page 1.
			Return Math.Max(1, pos)
		End Get
	End Property

	Public ReadOnly Property Combinar As Boolean
		Get
			' Only criterion 2 means interleaving, which is also the case where
			' PosicionPaginaInsercion adds one.
			Return RaCriterio.SelectedIndex = 2
		End Get
	End Property

	Public Sub New(pOriginal As __PdfProcessor, Optional numeroPaginaActual As Integer = 0)
		' This call is required by the designer.
		InitializeComponent()
		' Add any initialization after the InitializeComponent() call.
		TDocOri.Text = pOriginal.Archivo
		TNPaginasOri.Text = pOriginal.NumeroPaginas.ToString
		' The default 0 leaves the designer's value in the insertion-page box.
		If numeroPaginaActual <> 0 Then
			TPaginaPosicionInsercion.Text = numeroPaginaActual.ToString
		End If
	End Sub

	Private Sub FrmPdfCombinar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Try

			Dim grande = New Size(20, 20)

			__ColocarImagenSvg(BAceptar, __Imagenes.ClavesSvgStr.Ok, , grande)
			__ColocarImagenSvg(BCancelar, __Imagenes.ClavesSvgStr.Cancel, , grande)
			' Restores the saved window position, which FormClosing stores again with
			' Posicion.Guardar.
			Posicion.Recuperar(Me)

			'----------------------------------------------

			PreguntarDocumentoInsertar()

			'----------------------------------------------
		Catch ex As Exception

		End Try
	End Sub

	Private Sub FrmPdfCombinar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		Try
			Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)
		Catch ex As Exception
		End Try
	End Sub

	Private Function PreguntarDocumentoInsertar() As Boolean
		'----------------------------------------------

		Dim A As String
		A = FormAbrirArchivo("Documento PDF con las páginas a anexar o insertar", "", "Archivo PDF|*.pdf", False)

		Dim nPaginas As Integer

		' A blank path from the picker is treated as a cancel and leaves the fields unchanged.
		If String.IsNullOrWhiteSpace(A) Then
			DarMensaje("Cancelado") : Return False
		Else
			If IO.File.Exists(A) Then
				'----------------------------------------------
				Using docpdf = New PdfDocumentProcessor
					docpdf.LoadDocument(A)
					nPaginas = docpdf.Document.Pages.Count
				End Using
				'----------------------------------------------
				TDocInsertar.Text = A
				' A document with no pages clears the count, and Aceptar then rejects it.
				If nPaginas > 0 Then
					TNPaginasInsertar.Text = nPaginas.ToString
					Return True
				Else
					DarMensaje("No hay páginas")
					TNPaginasInsertar.Text = ""
					Return False
				End If
				'----------------------------------------------
			Else
				' Both fields are cleared so that a stale path and count cannot pass validation.
				TDocInsertar.Text = ""
				TNPaginasInsertar.Text = ""
				DarMensaje("No encontrado: " & A)
				Return False
			End If
		End If

	End Function

	Private Function Cancelar() As Boolean
		Try
			DialogResult = DialogResult.Cancel
			Me.Close()
			Cancelar = True
		Catch ex As Exception
			MostrarError(ex, "")
			Cancelar = False
		End Try
	End Function

	Private Function Aceptar() As Boolean
		Try

			' A count below 1 means no usable document was loaded.
			If TNPaginasInsertar.Text.A_Integer(False) <= 0 Then
				MsgBox("Documento a insertar incorrecto") : Return False
			End If

			' Index 1 is the custom range option, which needs text in the range box.
			If RaPaginasInsertar.SelectedIndex = 1 Then
				If String.IsNullOrWhiteSpace(TRangoPaginasInsertar.Text) Then
					MsgBox("No se ha indicado el rango de páginas a insertar") : Return False
				End If
			End If

			' DialogResult is set before Close so the caller sees OK.
			DialogResult = DialogResult.OK
			Me.Close()
			Aceptar = True
		Catch ex As Exception
			MostrarError(ex, "")
			Aceptar = False
		End Try
	End Function

	Private Sub TDocInsertar_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles TDocInsertar.ButtonClick
		PreguntarDocumentoInsertar()
	End Sub

	Private Sub RaPaginasInsertar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RaPaginasInsertar.SelectedIndexChanged
		TRangoPaginasInsertar.Visible = RaPaginasInsertar.SelectedIndex <> 0
	End Sub

	Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
		Cancelar()
	End Sub

#Region "Panel derecho Criterios"

	Private Sub RaCriterio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RaCriterio.SelectedIndexChanged
		Try
			' Every optional control is hidden first, then only those for the selected criterion
			' are shown.
			TPaginaPosicionInsercion.Visible = False
			LPaginaComenzarCombinacion.Visible = False
			TPaginaComenzarCombinacion.Visible = False
			Select Case RaCriterio.SelectedIndex
				Case 1
					TPaginaPosicionInsercion.Visible = True
				Case 2
					LPaginaComenzarCombinacion.Visible = True
					TPaginaComenzarCombinacion.Visible = True
			End Select
		Catch ex As Exception

		End Try
	End Sub

	Private Sub TNPaginasInsertar_EditValueChanged(sender As Object, e As EventArgs) Handles TNPaginasInsertar.EditValueChanged
		Try
			' A single-page document forces the all-pages option and hides the selector, so
			' RangoPaginas returns an empty string.
			If TNPaginasInsertar.Text = "1" Then
				RaPaginasInsertar.SelectedIndex = 0
				RaPaginasInsertar.Visible = False
			Else
				RaPaginasInsertar.Visible = True
			End If
		Catch ex As Exception

		End Try
	End Sub
#End Region

	Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
		Aceptar()
	End Sub
End Class
