' Lets a user explore a PDF's text: read a page, step through its words, search for a string, and
' pull the text inside a rectangle whose corners are converted with __PdfRectangulo.__A_cm and
' __A_pdf, then filter that text with a regular expression. The event handlers form a chain: a new
' value in TNumeroPagina extracts the page and loads a word. That word's rectangle fills TX1..TY2,
' which rebuild TCoord. TCoord drives the area extraction into TTextoEnCoordenadas, which reruns
' the regex into TResultado. The processor is opened in the constructor, checked in Load and
' closed in FormClosing.
Imports System.Text.RegularExpressions
Imports DevExpress.Pdf
Imports EVROLIN
Imports TallaVik
Imports TelreVia

Public Class FrmPdfAnalizarTexto

#Region "Declaraciones"
    ''' <summary>
    ''' Owned by this form for its whole life; released in FormClosing.
    ''' </summary>
    Private _pdfProc As __PdfProcessor
    ''' <summary>
    ''' Current word of the word browser; Nothing when no page is selected.
    ''' </summary>
    Private _palabra As PdfWord

#End Region


    ''' <summary>
    ''' A selection that reports Hay preloads the page number and the coordinate string. Because the
    ''' page and coordinate fields fire change events, this starts the extraction chain as soon as
    ''' the processor exists.
    ''' </summary>
    Public Sub New(ByVal rutaPdf_ As String, Optional seleccion As __PdfRectangulo = Nothing)
        InitializeComponent()
        Try
            _pdfProc = New __PdfProcessor(rutaPdf_)
            If seleccion IsNot Nothing AndAlso seleccion.Hay Then
                TNumeroPagina.Text = seleccion.PaginaIni.ToString
                TCoord.Text = seleccion.TextoCoordenadas_cm
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#Region "Form Load"
    Private Sub FrmPdfAnalizarTexto_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' A processor that could not connect closes the form at once, so no handler runs on a
            ' document that is not open.
            If _pdfProc.Conectado Then
                Me.Text = Me.Text & ": " & _pdfProc.Archivo
                LNPaginas.Text = _pdfProc.NumeroPaginas.ToString
                Posicion.Recuperar(Me, "", True)
            Else
                Me.Close()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FrmPdfAnalizarTexto_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            _pdfProc.Cerrar()
            _pdfProc = Nothing
            ' Runs after the processor is released, so a failure in Cerrar skips saving the window
            ' position.
            Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub
#End Region


#Region "Extracción de texto de página"

    Private Sub BPaginaSiguiente_Click(sender As Object, e As EventArgs) Handles BPaginaSiguiente.Click
        Try
            TNumeroPagina.Text = (TNumeroPagina.Text.A_Integer(False) + 1).ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BPaginaAnterior_Click(sender As Object, e As EventArgs) Handles BPaginaAnterior.Click
        Try
            ' Stepping back from page 1 gives 0, and the field is blanked rather than set to "0",
            ' which clears the page text and the word.
            Dim np = TNumeroPagina.Text.A_Integer(False) - 1
            If np <= 0 Then
                TNumeroPagina.Text = ""
            Else
                TNumeroPagina.Text = np.ToString
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TNumeroPagina_EditValueChanged(sender As Object, e As EventArgs) Handles TNumeroPagina.EditValueChanged
        Try
            Dim np = TNumeroPagina.Text.A_Integer(False)
            If np <= 0 Then
                TTextoPagina.Text = ""
                _palabra = Nothing
                RellenaPalabra()
                Exit Sub
            End If
            ' Any page number above zero is passed on without checking it against NumeroPaginas;
            ' an out-of-range page ends in MostrarError.
            Dim texto = _pdfProc.ExtraerTexto(np, False)
            TTextoPagina.Text = texto
            ' Asks for the word at point (0,0) of the new page, so the word browser has a starting
            ' word there.
            Dim pos = New PdfDocumentPosition(np, New PdfPoint(0, 0))
            _palabra = _pdfProc.Processor.GetWord(pos)
            RellenaPalabra()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Búsqueda de texto"
    ''' <summary>
    ''' Returns False and leaves the fields untouched when there is no rectangle. Corners are sorted
    ''' so TX1/TY1 is always the smaller pair, and each is written with at most two decimals (3.456
    ''' becomes "3.46", 2.0 becomes "2"). Each write fires the coordinate handler.
    ''' </summary>
    Private Function CoordenadasRectangulo(ByVal r As PdfOrientedRectangle) As Boolean
        If r Is Nothing Then Return False
        Dim Angle = r.Angle
        Dim X1 = r.BoundingRectangle.Left
        Dim Y1 = r.BoundingRectangle.Bottom
        Dim X2 = r.BoundingRectangle.Right
        Dim Y2 = r.BoundingRectangle.Top

        If X1 > X2 Then Swap(X1, X2)
        If Y1 > Y2 Then Swap(Y1, Y2)

        TX1.Text = Format(__PdfRectangulo.__A_cm(X1), "0.##")
        TY1.Text = Format(__PdfRectangulo.__A_cm(Y1), "0.##")
        TX2.Text = Format(__PdfRectangulo.__A_cm(X2), "0.##")
        TY2.Text = Format(__PdfRectangulo.__A_cm(Y2), "0.##")
        Return True
    End Function


    Private Function RellenaPalabra() As Boolean
        Try
            If _palabra Is Nothing Then
                TPalabra.Text = ""
                LPalabra.Text = ""
                Return True
            End If


            TPalabra.Text = _palabra.Text
            LPalabra.Text = _palabra.Text

            ' Only the first rectangle is shown, even when a word spans more than one.
            Dim r As PdfOrientedRectangle = _palabra.Rectangles(0)
            CoordenadasRectangulo(r)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function PalabraSiguiente() As Boolean
        Try
            _palabra = _pdfProc.Processor.NextWord
            RellenaPalabra()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function PalabraAnterior() As Boolean
        Try
            _palabra = _pdfProc.Processor.PrevWord
            RellenaPalabra()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The search is case-insensitive, matches inside words and runs forward.
    ''' </summary>
    Private Sub BBuscar_Click(sender As Object, e As EventArgs) Handles BBuscar.Click
        Try
            Dim texto = TBuscar.Text
            If texto = "" Then Exit Sub
            Dim parametros = New PdfTextSearchParameters
            parametros.CaseSensitive = False
            parametros.WholeWords = False
            parametros.Direction = PdfTextSearchDirection.[Next]
            Dim sr = _pdfProc.Processor.FindText(texto, parametros)
            If sr Is Nothing Then
                DarMensaje("No encontrado") : Exit Sub
            End If

            If sr.PageNumber > 0 Then
                ' The page is set before the hit's rectangle is written. Setting the page reloads
                ' the word at the page origin and rewrites the coordinates, so the reverse order
                ' would replace the hit's coordinates with that word's.
                TNumeroPagina.Text = sr.PageNumber.ToString
                CoordenadasRectangulo(sr.Rectangles(0))
            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


#End Region

#Region "Obtener texto por coordenadas"

    Private Sub BPalabraSiguiente_Click(sender As Object, e As EventArgs) Handles BPalabraSiguiente.Click
        PalabraSiguiente()
    End Sub

    Private Sub BPalabraAnterior_Click(sender As Object, e As EventArgs) Handles BPalabraAnterior.Click
        PalabraAnterior()
    End Sub

    Private Sub TX1_EditValueChanged(sender As Object, e As EventArgs) Handles _
        TX1.EditValueChanged, _
        TY1.EditValueChanged, _
        TY2.EditValueChanged, _
        TX2.EditValueChanged
        Try
            LError.Text = ""
            ' An empty TY1 or TX2 leaves two adjacent separators, e.g. "1;;3;4", and TCoord is
            ' blanked instead of holding a partial rectangle.
            Dim s = TX1.Text & ";" & TY1.Text & ";" & TX2.Text & ";" & TY2.Text
            If InStr(s, ";;") > 0 Then
                TCoord.Text = ""
            Else
                TCoord.Text = s
            End If


        Catch ex As Exception
            LError.Text = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Also handles page changes, so the area text follows both the page and the rectangle.
    ''' </summary>
    Private Sub TCoord_EditValueChanged(sender As Object, e As EventArgs) Handles _
        TCoord.EditValueChanged, _
        TNumeroPagina.EditValueChanged
        Try
            Dim np = TNumeroPagina.Text.A_Integer(False)
            If np < 1 OrElse TCoord.Text = "" Then
                TTextoEnCoordenadas.Text = ""
            Else
                Dim c_ = TCoord.Text
                ' The four VCad reads are taken in X1, Y1, X2, Y2 order, matching the order the
                ' coordinate fields are joined into TCoord.
                Dim X1 = __PdfRectangulo.__A_pdf(VCad(c_, ";").A_Double(False))
                Dim Y1 = __PdfRectangulo.__A_pdf(VCad(c_, ";").A_Double(False))
                Dim X2 = __PdfRectangulo.__A_pdf(VCad(c_, ";").A_Double(False))
                Dim Y2 = __PdfRectangulo.__A_pdf(VCad(c_, ";").A_Double(False))

                ' Sorting makes (X1,Y1) the lower corner and (X2,Y2) the upper one, as
                ' PdfRectangle expects. For example, "5;8;2;3" becomes the rectangle 2,3 to 5,8
                ' before conversion.
                If X1 > X2 Then Swap(X1, X2)
                If Y1 > Y2 Then Swap(Y1, Y2)
                Dim rec = New PdfRectangle(X1, Y1, X2, Y2)
                Dim area = New PdfDocumentArea(np, rec)
                TTextoEnCoordenadas.Text = _pdfProc.ExtraerTexto(area, False)
            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub T_EditValueChanged(sender As Object, e As EventArgs) Handles _
        TTextoEnCoordenadas.EditValueChanged, _
        TRegExp.EditValueChanged
        Try

            LError.Text = ""
            Dim t = TTextoEnCoordenadas.Text
            Dim re = TRegExp.Text
            ' An invalid pattern is caught below and its full exception text goes to LError,
            ' leaving TResultado as it was.
            Dim ret = t.RegEx_Extraer(re, RegexOptions.IgnoreCase)
            TResultado.Text = ret

        Catch ex As Exception
            LError.Text = ex.ToString
        End Try
    End Sub


    ''' <summary>
    ''' Opens the stored error text in an input box so a long exception can be read in full.
    ''' </summary>
    Private Sub LError_Click(sender As Object, e As EventArgs) Handles LError.Click
        Try
            If LError.Text <> "" Then
                Dim t = LError.Text
                StrInputBox("Error", t, False, False, "", True, True, False, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Barra"
    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
