' Wraps a DevExpress PdfDocumentProcessor that is bound to one file path. It extracts text and
' images and edits pages (rotate, insert, append, delete), writing each edit straight back to that
' same file. The shared methods with a leading double underscore do the work on any processor
' passed in, and the instance methods of the same name forward _processor to them. Editing methods
' follow one pattern: if the file is open they act and save, otherwise they load it, call
' themselves again and close it. An instance therefore ends each edit in the open or closed state
' it started in.
Imports DevExpress.Pdf
Imports System.IO
Imports DevExpress.XtraEditors
Imports TallaVik
Imports EVROLIN.Datos

Public Class __PdfProcessor
    Implements IDisposable


    ''' <summary>
    ''' True only between a successful CargarArchivo and the next Cerrar; the editing methods use it
    ''' to decide whether they must load and close the file around their work.
    ''' </summary>
    Private _conectado As Boolean
    Public ReadOnly Property Conectado() As Boolean
        Get
            Return _conectado
        End Get
    End Property

    ''' <summary>
    ''' Cerrar closes the document but keeps this reference, and only Dispose sets it to Nothing, so
    ''' a non-null value does not mean a document is loaded; check Conectado for that.
    ''' </summary>
    Private _processor As PdfDocumentProcessor
    Public ReadOnly Property Processor() As PdfDocumentProcessor
        Get
            Return _processor
        End Get
    End Property

    ''' <summary>
    ''' Ruta al archivo
    ''' </summary>
    Private _archivo As String
    ''' <summary>
    ''' Every save in this class writes back to this path, overwriting the file that was loaded.
    ''' </summary>
    Public ReadOnly Property Archivo() As String
        Get
            Return _archivo
        End Get
    End Property
    ''' <summary>
    ''' The file is loaded immediately; if it does not exist, the instance is left unconnected and
    ''' no exception is raised here.
    ''' </summary>
    Public Sub New(ByVal archivo_ As String)
        _archivo = archivo_
        CargarArchivo()
    End Sub
    Public Function CargarArchivo() As Boolean
        ' Closing first lets this be called again to reload the file from disk, replacing the
        ' processor and any unsaved in-memory changes. A missing file returns False and leaves
        ' Conectado False.
        Cerrar()
        If File.Exists(Archivo) Then
            _processor = New PdfDocumentProcessor
            _processor.LoadDocument(Archivo)
            _conectado = True
            Return True
        End If
        Return False
    End Function
    Public Function Cerrar() As Boolean
        ' CloseDocument is called only when a document is loaded, so a second call to Cerrar just
        ' clears the flag again and still returns True.
        If Conectado Then
            _processor.CloseDocument()
        End If
        _conectado = False
        Return True
    End Function

    ''' <summary>
    ''' Returns the first bitmap GetImages finds in the area, or Nothing when the processor or area
    ''' is Nothing or no image is found.
    ''' </summary>
    Public Shared Function __ExtraerImagen(dp As PdfDocumentProcessor, pdfArea As PdfDocumentArea) As Bitmap
        Dim bm As IList(Of Bitmap) = __ExtraerImagenes(dp, pdfArea)
        If bm Is Nothing OrElse bm.Count = 0 Then
            Return Nothing
        End If
        Return bm(0)
    End Function

    Public Function ExtraerImagen(pdfArea As PdfDocumentArea) As Bitmap
        Return __ExtraerImagen(_processor, pdfArea)
    End Function

    ''' <summary>
    ''' Same as the area overload, but the area is built from a page number and two corner positions
    ''' in centimetres through __PdfRectangulo.__PdfDocArea.
    ''' </summary>
    Public Shared Function __ExtraerImagen(dp As PdfDocumentProcessor, pagina As Integer, ByVal x1_cm As Double, ByVal y1_cm As Double, ByVal x2_cm As Double, ByVal y2_cm As Double) As Bitmap
        Dim docArea = __PdfRectangulo.__PdfDocArea(pagina, x1_cm, y1_cm, x2_cm, y2_cm)
        Return __ExtraerImagen(dp, docArea)
    End Function

    Public Function ExtraerImagen(ByVal pagina As Integer, ByVal x1_cm As Double, ByVal y1_cm As Double, ByVal x2_cm As Double, ByVal y2_cm As Double) As System.Drawing.Bitmap
        Return __ExtraerImagen(_processor, pagina, x1_cm, y1_cm, x2_cm, y2_cm)
    End Function

    Public Function PdfDocArea(pagina As Integer, ByVal x1_cm As Double, ByVal y1_cm As Double, ByVal x2_cm As Double, ByVal y2_cm As Double) As DevExpress.Pdf.PdfDocumentArea
        Return __PdfRectangulo.__PdfDocArea(pagina, x1_cm, y1_cm, x2_cm, y2_cm)
    End Function


    ''' <summary>
    ''' A null processor or area gives Nothing rather than an empty list, so callers must test for
    ''' both.
    ''' </summary>
    Public Shared Function __ExtraerImagenes(dp As PdfDocumentProcessor, pdfArea As PdfDocumentArea) As IList(Of Bitmap)
        If dp Is Nothing Then
            Return Nothing
        End If
        If pdfArea Is Nothing Then
            Return Nothing
        End If
        Return dp.GetImages(pdfArea)
    End Function

    Public Function ExtraerImagenes(pdfArea As PdfDocumentArea) As IList(Of Bitmap)
        Return __ExtraerImagenes(_processor, pdfArea)
    End Function

    Public Shared Function __ExtraerImagenes(dp As PdfDocumentProcessor, pagina As Integer, ByVal x1_cm As Double, ByVal y1_cm As Double, ByVal x2_cm As Double, ByVal y2_cm As Double) As IList(Of Bitmap)
        Dim docArea = __PdfRectangulo.__PdfDocArea(pagina, x1_cm, y1_cm, x2_cm, y2_cm)
        Return __ExtraerImagenes(dp, docArea)
    End Function
    Public Function ExtraerImagenes(ByVal pagina As Integer, ByVal x1_cm As Double, ByVal y1_cm As Double, ByVal x2_cm As Double, ByVal y2_cm As Double) As IList(Of Bitmap)
        Return __ExtraerImagenes(_processor, pagina, x1_cm, y1_cm, x2_cm, y2_cm)
    End Function


    Public Shared Function __ExtraerTexto(dp As PdfDocumentProcessor, ByVal pagina As Integer, ByVal x1_cm As Double, ByVal y1_cm As Double, ByVal x2_cm As Double, ByVal y2_cm As Double, Optional ByVal clipToCropBox As Boolean = False) As String
        Dim docArea = __PdfRectangulo.__PdfDocArea(pagina, x1_cm, y1_cm, x2_cm, y2_cm)
        Return __ExtraerTexto(dp, docArea, clipToCropBox)
    End Function
    ''' <summary>
    ''' The coordinates arrive as one string whose parsing is left to __PdfRectangulo.__PdfDocArea;
    ''' the area overload then does the extraction.
    ''' </summary>
    Public Function ExtraerTexto(pagina As Integer, coordenadasPuntoComa_cm As String, Optional clipToCropBox As Boolean = False) As String
        Dim docArea = __PdfRectangulo.__PdfDocArea(pagina, coordenadasPuntoComa_cm)
        Return ExtraerTexto(docArea, clipToCropBox)
    End Function

    Public Function ExtraerTexto(ByVal pagina As Integer, ByVal x1_cm As Double, ByVal y1_cm As Double, ByVal x2_cm As Double, ByVal y2_cm As Double, Optional ByVal clipToCropBox As Boolean = False) As String
        ' Returns an empty string without calling through when no processor has ever been created.
        If Not _processor Is Nothing Then
            Return __ExtraerTexto(_processor, pagina, x1_cm, y1_cm, x2_cm, y2_cm, clipToCropBox)
        Else
            Return ""
        End If
    End Function
    Public Shared Function __ExtraerTexto(dp As PdfDocumentProcessor, ByVal pagina As Integer, Optional ByVal clipToCropBox As Boolean = False) As String
        If dp Is Nothing Then
            Return ""
        End If

        Dim resp As String
        ' Page 0 means the whole document, taken from dp.Text without the crop-box option; any
        ' other value is passed as the page number to GetPageText.
        If pagina = 0 Then
            resp = dp.Text
        Else
            Dim docOptions As PdfTextExtractionOptions = New PdfTextExtractionOptions()
            docOptions.ClipToCropBox = clipToCropBox
            resp = dp.GetPageText(pagina, docOptions)
        End If
        Return resp
    End Function
    Public Function ExtraerTexto(ByVal pagina As Integer, Optional ByVal clipToCropBox As Boolean = False) As String
        Return __ExtraerTexto(_processor, pagina, clipToCropBox)
    End Function

    Public Shared Function __ExtraerTexto(dp As PdfDocumentProcessor, pdfArea As PdfDocumentArea, Optional ByVal clipToCropBox As Boolean = False) As String
        If dp Is Nothing Then
            Return ""
        End If
        Dim resp As String
        ' A Nothing area falls back to the text of the whole document, still honouring
        ' clipToCropBox.
        If pdfArea Is Nothing Then
            Dim docOptions As PdfTextExtractionOptions = New PdfTextExtractionOptions()
            docOptions.ClipToCropBox = clipToCropBox
            resp = dp.GetText(docOptions)
        Else
            Dim docOptions As PdfTextExtractionOptions = New PdfTextExtractionOptions()
            docOptions.ClipToCropBox = clipToCropBox
            resp = dp.GetText(pdfArea, docOptions)
        End If
        Return resp
    End Function
    Public Function ExtraerTexto(pdfArea As PdfDocumentArea, Optional ByVal clipToCropBox As Boolean = False) As String
        Return __ExtraerTexto(_processor, pdfArea, clipToCropBox)
    End Function


    Public Function ExtraerTexto(r As __PdfRectangulo, Optional ByVal clipToCropBox As Boolean = False) As String
        Return __ExtraerTexto(_processor, r.Area_pdf, clipToCropBox)
    End Function
    Public Function ExtraerTexto(desde As PdfDocumentPosition, hasta As PdfDocumentPosition, Optional ByVal clipToCropBox As Boolean = False) As String
        Return __ExtraerTexto(_processor, desde, hasta, clipToCropBox)
    End Function

    Public Shared Function __ExtraerTexto(dp As PdfDocumentProcessor, desde As PdfDocumentPosition, hasta As PdfDocumentPosition, Optional ByVal clipToCropBox As Boolean = False) As String
        If dp Is Nothing Then
            Return ""
        End If
        Dim resp As String
        ' If either position is missing, the whole document text is returned and clipToCropBox is
        ' ignored.
        If desde Is Nothing Or hasta Is Nothing Then
            resp = dp.Text
        Else
            Dim docOptions As PdfTextExtractionOptions = New PdfTextExtractionOptions()
            docOptions.ClipToCropBox = clipToCropBox
            resp = dp.GetText(desde, hasta, docOptions)
        End If
        Return resp
    End Function


    ''' <summary>
    ''' Devuelve el número de páginas de un archivo pdf. Si no es un archivo pdf, devuelve 0
    ''' </summary>
    Public Shared Function __NumeroPaginas(rutaArchivoPdf As String) As Integer
        ' Opens a separate instance, reads its page count and disposes it through Using, even
        ' though the Return is inside the block.
        If IO.File.Exists(rutaArchivoPdf) Then
            Using po As New __PdfProcessor(rutaArchivoPdf)
                Return po.NumeroPaginas
            End Using
        End If
        Return 0
    End Function

    Public ReadOnly Property NumeroPaginas() As Integer
        Get
            Dim recargar As Boolean

            ' When the file is not open, it is loaded just for the count and closed again, so
            ' reading this property leaves the connection state as it found it; a missing file
            ' gives 0.
            If Conectado Then
                recargar = False
            Else
                CargarArchivo()
                recargar = True
            End If
            Dim r As Integer
            If Conectado Then
                r = _processor.Document.Pages.Count
            Else
                r = 0
            End If
            If recargar Then
                Cerrar()
            End If
            Return r
        End Get
    End Property

    ''' <summary>
    ''' Gira todas las páginas del documento
    ''' </summary>
    Public Function GirarTodasLasPaginas(Optional ByVal angulo As Integer = 90) As Boolean
        ' Each page is rotated through GirarPagina, which saves the file after every page, so a
        ' 10-page document is written 10 times.
        If _conectado Then
            Dim np As Integer = _processor.Document.Pages.Count
            For i As Integer = 1 To np
                GirarPagina(i, angulo)
            Next
            Return True
        Else
            ' When the file is not open: load it, repeat the call while connected, then close it.
            ' If loading fails, this returns False without trying the edit.
            If CargarArchivo() Then
                Dim r As Boolean = GirarTodasLasPaginas(angulo)
                Cerrar()
                Return r
            Else
                Return False
            End If
        End If
    End Function

    Public Function InsertarPagina(ByVal rutaPdf As String, numeroPagina As Integer, paginaDestino As Integer) As Boolean
        If _conectado Then
            If IO.File.Exists(rutaPdf) Then
                ' Stops with an exception when Conectado is True but the processor or its document
                ' is missing.
                If _processor Is Nothing OrElse _processor.Document Is Nothing Then
                    Throw New Exception("No conectado")
                End If
                Dim otroPo As New PdfDocumentProcessor()
                otroPo.LoadDocument(rutaPdf)
                ' numeroPagina counts from 1 in the source file, while paginaDestino is used
                ' directly as the list index for Pages.Insert, so 0 puts the page first.
                Dim pag = otroPo.Document.Pages(numeroPagina - 1)
                _processor.Document.Pages.Insert(paginaDestino, pag)

                ' The target is saved at once; the source processor is disposed only after the
                ' save.
                _processor.SaveDocument(Archivo)
                otroPo.Dispose()
                Return True
            Else
                ' A missing source file throws, whereas a target file that cannot be loaded only
                ' makes the call return False.
                Throw New Exception("Documento no encontrado: " & rutaPdf)
            End If
        Else
            If CargarArchivo() Then
                Dim r As Boolean = InsertarPagina(rutaPdf, numeroPagina, paginaDestino)
                Cerrar()
                Return r
            Else
                Return False
            End If

        End If
    End Function

    ''' <summary>
    ''' Gira una página =180: Grados
    ''' </summary>
    Public Function GirarPagina(pagina As Integer, Optional ByVal angulo As Integer = 90) As Boolean
        If _conectado Then
            ' VB Mod keeps the sign, so 450 becomes 90 and -90 stays -90; the result is added to
            ' the page's current Rotate value. Pages count from 1 here.
            angulo = angulo Mod 360
            Dim pag = _processor.Document.Pages(pagina - 1)

            pag.Rotate += angulo
            _processor.SaveDocument(Archivo)

            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean = GirarPagina(pagina, angulo)
                Cerrar()
                Return r
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Anexa un documento al final o a continuación de la página indicada. ,,  si se indica
    ''' </summary>
    ''' <param name="rangoPaginas">Puede ser separado por comas o punto y coma </param>
    Public Function AnexarDocumento(Optional rutaDoc As String = "", Optional rangoPaginas As String = "", Optional posicionInsercionPagina As Integer = Integer.MaxValue, Optional ByVal combinarPaginas As Boolean = False) As Boolean
        If _conectado Then

            ' An empty path is taken from Util.FormAbrirArchivo; if that also yields an empty
            ' string, the call reports Cancelado and returns False.
            If rutaDoc = "" Then
                rutaDoc = Util.FormAbrirArchivo("Documento a anexar", "", "*.pdf|*.pdf", True)
                If rutaDoc = "" Then
                    Util.DarMensaje("Cancelado")
                    Return False
                End If
            End If
            Dim resp As Boolean
            If rutaDoc <> "" Then
                Dim cuentaDocumentos = 0
                Dim cuentaErrores = 0
                Dim sErr As New FListaMensajes
                ' Several files can be given in one string separated by commas; entries that are
                ' blank after trimming are skipped.
                Dim tmp() As String = rutaDoc.Split(","c)
                For Each rutaedocumento In tmp
                    rutaedocumento = rutaedocumento.Trim
                    If String.IsNullOrWhiteSpace(rutaedocumento) Then
                        Continue For
                    End If
                    If IO.File.Exists(rutaedocumento) Then
                        ' With no range, no combining and an insertion point past the last page,
                        ' the whole file is appended in one AppendDocument call; every other case
                        ' copies pages one by one.
                        If String.IsNullOrWhiteSpace(rangoPaginas) AndAlso posicionInsercionPagina > _processor.Document.Pages.Count AndAlso Not combinarPaginas Then
                            _processor.AppendDocument(rutaedocumento)
                        Else
                            Dim otro_processor As New PdfDocumentProcessor
                            otro_processor.LoadDocument(rutaedocumento)
                            ' Without a range, each file takes all of its own pages.
                            Dim rangoDocumento As String = rangoPaginas
                            If String.IsNullOrWhiteSpace(rangoDocumento) Then
                                rangoDocumento = "1-" & otro_processor.Document.Pages.Count
                            End If
                            ' Semicolons are treated as commas, so 1-3;5 becomes the parts 1-3 and
                            ' 5, each handled separately.
                            rangoDocumento = rangoDocumento.Replace(";", ",")
                            Dim tmp2() As String = rangoDocumento.Split(","c)
                            For Each rangoPag In tmp2
                                If String.IsNullOrWhiteSpace(rangoPag) Then
                                    Continue For
                                End If
                                Dim rango As Integer
                                Dim paginaFin As Integer
                                Dim difpaginaguion = InStr(rangoPag, "-")
                                ' A part without a dash is a single page: 5 gives 5 as both first
                                ' and last page.
                                If difpaginaguion = 0 Then
                                    rango = rangoPag.A_Integer(False)
                                    paginaFin = rango
                                Else
                                    rango = VCad(rangoPag, "-").A_Integer(False) ' div Anterior
                                    paginaFin = rangoPag.A_Integer(False) ' div Posterior
                                End If
                                ' A bound that parses to 0 is recorded in sErr and counted as an
                                ' error, and the remaining parts still run.
                                If rango = 0 OrElse paginaFin = 0 Then
                                    sErr.NuevaLinea("Rango incorrecto:" & rangoPag, False)
                                    cuentaErrores += 1
                                    Continue For
                                End If

                                ' Pages are read from the other file counting from 1. An insertion
                                ' point beyond the current page count appends; otherwise the page
                                ' goes in at position posicionInsercionPagina, counted from 1.
                                For i = rango To paginaFin
                                    Dim pag As DevExpress.Pdf.PdfPage
                                    pag = otro_processor.Document.Pages(i - 1)
                                    If posicionInsercionPagina > _processor.Document.Pages.Count Then
                                        _processor.Document.Pages.Add(pag)
                                    Else
                                        _processor.Document.Pages.Insert(posicionInsercionPagina - 1, pag)
                                    End If
                                    ' The default Integer.MaxValue is never advanced, so appended
                                    ' pages keep their order at the end. A real position moves on
                                    ' by 1, or by 2 with combinarPaginas, which interleaves the
                                    ' pages. With pages A B C, position 2 and new pages X Y, X
                                    ' goes in at index 1 giving A X B C, then position 4 puts Y at
                                    ' index 3 giving A X B Y C.
                                    If posicionInsercionPagina < Integer.MaxValue Then
                                        posicionInsercionPagina += 1
                                        If combinarPaginas Then
                                            posicionInsercionPagina += 1
                                        End If
                                    End If
                                Next
                            Next
                            otro_processor.Dispose()
                        End If
                        cuentaDocumentos += 1
                    Else
                        sErr.NuevaLinea("No encontrado: " & rutaedocumento, False)
                        cuentaErrores += 1
                    End If
                Next

                ' Any error shows the sErr dialog and returns False, so the file is not saved even
                ' if pages were already copied into the document in memory.
                If cuentaErrores > 0 Then
                    sErr.ShowDialog()
                    resp = False
                Else
                    ' With no errors and no files processed, resp keeps its default False and
                    ' nothing is saved.
                    If cuentaDocumentos > 0 Then
                        If cuentaDocumentos = 1 Then
                            Util.DarMensaje("Ok")
                        Else
                            Util.DarMensaje("Ok " & cuentaDocumentos & " docs.")
                        End If
                        resp = True
                    Else
                        Util.DarMensaje("No hay archivos que anexar")
                    End If
                End If
            End If
            ' Only a run with no errors and at least one file processed writes the document back
            ' to Archivo.
            If resp Then
                _processor.SaveDocument(Archivo)
            End If

            Return resp
        Else
            If CargarArchivo() Then
                Dim r As Boolean = AnexarDocumento(rutaDoc, rangoPaginas, posicionInsercionPagina, combinarPaginas)
                Cerrar()
                Return r
            Else
                Return False
            End If

        End If
    End Function

    ''' <summary>
    ''' Crea una página al final, con el tamaño de la última página o un A4 retrato si no hay ninguna
    ''' </summary>
    Public Function NuevaPagina() As Boolean
        If _conectado Then
            Dim rect As PdfRectangle
            Dim nPags = NumeroPaginas
            ' An empty document gets a page sized from 21 by 29.7 passed through
            ' __PdfRectangulo.__A_pdf; otherwise the new page copies the last page's CropBox.
            If nPags = 0 Then
                rect = New PdfRectangle(0, 0, __PdfRectangulo.__A_pdf(21), __PdfRectangulo.__A_pdf(29.7))
            Else
                rect = _processor.Document.Pages(nPags - 1).CropBox
            End If

            _processor.AddNewPage(rect)
            _processor.SaveDocument(Archivo)
            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean = NuevaPagina()
                Cerrar()
                Return r
            Else
                Return False
            End If

        End If
    End Function

    ''' <summary>
    ''' Inserta una página en el documento copiando el tamaño que tenía la misma o la última. Si no hay ninguna, crea una nueva página
    ''' </summary>
    ''' <param name="pagina">La posición en el documento de la página</param>
    Public Function InsertarPagina(pagina As Integer) As Boolean
        If _conectado Then
            Dim nPags = NumeroPaginas
            If nPags = 0 Then
                Return NuevaPagina()
            End If
            ' Positions below 1 are raised to 1, and the page whose size is copied is capped at
            ' the last page: with 3 pages and pagina 7, page 3 supplies the CropBox.
            If pagina <= 0 Then
                pagina = 1
            End If
            ' The page number is limited to nPags so the index stays inside the page list.
            Dim rect As PdfRectangle = _processor.Document.Pages(System.Math.Min(pagina, nPags) - 1).CropBox

            _processor.InsertNewPage(pagina, rect)
            _processor.SaveDocument(Archivo)
            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean = InsertarPagina(pagina)
                Cerrar()
                Return r
            Else
                Return False
            End If

        End If
    End Function

    ''' <summary>
    ''' Elimina una página
    ''' </summary>
    ''' <param name="pagina">La posición en el documento de la página</param>
    Public Function EliminarPagina(pagina As Integer) As Boolean
        If _conectado Then
            Dim nPags = NumeroPaginas
            If nPags = 0 Then
                Return False
            End If
            ' Valid pages run from 1 to nPags; anything outside that range returns False without
            ' touching the file.
            If pagina <= 0 OrElse pagina > nPags Then
                Return False
            End If
            _processor.DeletePage(pagina)
            _processor.SaveDocument(Archivo)
            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean = EliminarPagina(pagina)
                Cerrar()
                Return r
            Else
                Return False
            End If

        End If
    End Function


    ''' <summary>
    ''' respNumDocGenerados is reset to 0 first, so a cancelled dialog or an exception leaves the
    ''' caller with 0; the count is copied from the form only when it closes with OK.
    ''' </summary>
    Public Shared Function __WinPantallaExtraerPaginas(Optional archivo As String = "", Optional coord As String = "", Optional ByRef respNumDocGenerados As Integer = 0) As Boolean
        Try
            respNumDocGenerados = 0
            Dim frm As New FrmPdfExtraerPaginas(archivo, coord)
            If frm.ShowDialog = DialogResult.OK Then
                respNumDocGenerados = frm.z_NumeroDocumentosGenerados
                Return True
            End If
            Return False
        Catch ex As Exception
            ' Exceptions are reported through Util.MostrarError and turned into a False result
            ' instead of propagating.
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Public Function WinPantallaExtraerPaginas(Optional coord As String = "", Optional ByRef respNumDocGenerados As Integer = 0) As Boolean
        ' Only this instance's file path is passed to the shared method, not the processor itself.
        Return __WinPantallaExtraerPaginas(Archivo, coord, respNumDocGenerados)
    End Function


    ''' <summary>
    ''' Set once the first Dispose runs, so later calls do nothing.
    ''' </summary>
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            ' Cerrar runs only on an explicit Dispose, while the processor reference is dropped in
            ' both cases.
            If disposing Then
                Cerrar()
            End If
            _processor = Nothing
            disposedValue = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
