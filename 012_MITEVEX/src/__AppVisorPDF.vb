' Wraps a viewer control (Visor) in a freshly built form to open, print, sign and edit PDF files.
' The constructor builds the form, docks the viewer and, in Ribbon mode, adds buttons whose click
' handlers call the processor exposed by the viewer. Every edit follows one order: close the
' viewer's document, change the file through the processor, close the processor, then reload the
' same path. The mouse-move handler writes the hovered page into a status item, and the editing
' buttons read their default page number back from that caption. The form's position is saved on
' closing and restored on loading, keyed by its title.
Imports DevExpress.Pdf
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraPdfViewer.Bars
Imports TallaVik.Extensiones
Imports System.Drawing.Printing

''' <summary>
''' Owns the form and the viewer; Dispose detaches the handlers it added and disposes both.
''' </summary>
Public Class __AppVisorPDF
  Implements IDisposable
#Region "Definiciones"
  ''' <summary>
  ''' Step the constructor runs once the file is loaded: Abrir shows the form, Imprimir prints
  ''' without showing it, Firmar signs without showing it, and Ninguna leaves showing to the caller.
  ''' </summary>
  Public Enum Acciones
    Ninguna
    Abrir
    Imprimir
    Firmar
  End Enum

  ''' <summary>
  ''' Ribbon adds the viewer ribbon plus the custom groups and the Edición page; Barras uses the
  ''' viewer's plain bars, so the coordinate items are never created in that mode.
  ''' </summary>
  Public Enum TipoMenus
    Ninguno
    Ribbon
    Barras
  End Enum
#End Region
#Region "Propiedades"
  Public Property Formulario As XtraForm
  ''' <summary>
  ''' Base title without the file path; Visor_DocumentChanged appends the current path to it.
  ''' </summary>
  Private _tituloFormulario As String
  Public Visor As __StrVisorPdf
  ''' <summary>
  ''' Comes from the viewer and can be Nothing, so the handlers check it before use.
  ''' </summary>
  Public ReadOnly Property PdfProcessor() As __PdfProcessor
    Get
      Return Visor.PdfProcessor
    End Get
  End Property
  'Si desde el visor se pasa a vistar un documento temporal borrando el antiguo, guardar el último archivo abierto (para recargar)
  Public ReadOnly Property UltimoArchivoAbierto As String
    Get
      Return _ultimoArchivoAbierto
    End Get
  End Property
  ''' <summary>
  ''' The handlers treat an empty value as no document loaded.
  ''' </summary>
  Public ReadOnly Property ArchivoActual As String
    Get
      Return Visor.DocumentFilePath
    End Get
  End Property
  Public ReadOnly Property PdfFirma As __PdfFirma
    Get
      Return Visor.PdfFirma
    End Get
  End Property
  ''' <summary>
  ''' Looks only at the form's direct children and returns the first RibbonControl found, or Nothing
  ''' in Barras mode.
  ''' </summary>
  Public ReadOnly Property Ribbon As RibbonControl
    Get
      For Each c As Control In Formulario.Controls
        If TypeOf c Is RibbonControl Then Return CType(c, RibbonControl)
      Next
      Return Nothing
    End Get
  End Property
#End Region
#Region "Métodos de apertura"
  ''' <summary>
  ''' Always returns True; it does not report whether the form appeared.
  ''' </summary>
  Public Function Show() As Boolean
    Formulario.Show()
    Return True
  End Function
  Public Function Show(Owner As IWin32Window) As Boolean
    Formulario.Show(Owner)
    Return True
  End Function
  Public Function ShowDialog() As System.Windows.Forms.DialogResult
    ' WinForms throws when ShowDialog is called on a form that is already visible, so the form is
    ' hidden first.
    Formulario.Visible = False
    Return Formulario.ShowDialog()
  End Function
  Public Function ShowDialog(Owner As IWin32Window) As System.Windows.Forms.DialogResult
    ' Hidden first for the same reason as in the overload without owner.
    Formulario.Visible = False
    Return Formulario.ShowDialog(Owner)
  End Function
#End Region
#Region "Firmar"
  Public Function Firmar() As Boolean
    Return Visor.Firmar()
  End Function
#End Region
#Region "Imprimir"
  ''' <summary>
  ''' Every Imprimir overload ends in the PdfPrinterSettings overload; this one uses default printer
  ''' settings.
  ''' </summary>
  Public Function Imprimir(Optional mostrarEstadoImpresion As Boolean = False) As Boolean
    Dim PPrS As New PdfPrinterSettings
    Return Imprimir(PPrS, mostrarEstadoImpresion)
  End Function
  ''' <summary>
  ''' Returns True whenever Print returns without throwing; the result does not say whether anything
  ''' was printed.
  ''' </summary>
  Public Function Imprimir(PdfPSettings As PdfPrinterSettings, Optional mostrarEstadoImpresion As Boolean = False) As Boolean
    Visor.ShowPrintStatusDialog = mostrarEstadoImpresion
    Visor.Print(PdfPSettings)
    Return True
  End Function
  ''' <summary>
  ''' Wraps plain PrinterSettings in PdfPrinterSettings so callers can reuse a standard print dialog
  ''' result.
  ''' </summary>
  Public Function Imprimir(PSettings As PrinterSettings, Optional MostrarEstadoImpresion As Boolean = False) As Boolean
    Dim PPrS As New PdfPrinterSettings(PSettings)
    Return Imprimir(PPrS, MostrarEstadoImpresion)
  End Function
  ''' <summary>
  ''' Prints a file with no form or instance, using a temporary PdfViewer that is disposed once
  ''' Print returns.
  ''' </summary>
  Public Shared Function __Imprimir(RutaArchivoPdf As String, PdfPSettings As PdfPrinterSettings, Optional MostrarEstadoImpresion As Boolean = False) As Boolean
    Dim pdfVisor As New PdfViewer
    pdfVisor.DocumentFilePath = RutaArchivoPdf
    pdfVisor.LoadDocument(RutaArchivoPdf)
    pdfVisor.ShowPrintStatusDialog = MostrarEstadoImpresion
    pdfVisor.Print(PdfPSettings)
    pdfVisor.Dispose()
    Return True
  End Function
  Public Shared Function __Imprimir(RutaArchivoPdf As String, PSettings As PrinterSettings, Optional MostrarEstadoImpresion As Boolean = False) As Boolean
    Dim PPrS = New PdfPrinterSettings(PSettings)
    Return __Imprimir(RutaArchivoPdf, PPrS, MostrarEstadoImpresion)
  End Function
#End Region
#Region "Formulario"
  Private Sub Formulario_Activated(sender As Object, e As EventArgs)
    Try
    Catch ex As System.Exception
    End Try
  End Sub
  Private Sub Formulario_Load(sender As Object, e As EventArgs)
    Try
      ' The form's title without spaces is the key for the saved position, and the final True is
      ' passed on unchanged to the restore helper.
      Form.Posicion.Recuperar(Formulario, SufijoFormulario, True)
    Catch ex As System.Exception
    End Try
  End Sub
  Private Sub Formulario_FormClosing(sender As Object, e As FormClosingEventArgs)
    Try
      ' Saves the position under the current title, which by now can include the file path, then
      ' closes the viewer's document before the form goes.
      Form.Posicion.Guardar(Formulario, SufijoFormulario, True, Nothing, Nothing, Nothing)
      Visor.CloseDocument()
    Catch ex As System.Exception
    End Try
  End Sub
  ''' <summary>
  ''' Example: with the title "Visor PDF  C:\a b.pdf" the key becomes "VisorPDFC:\ab.pdf", so each
  ''' file shown in the title gets its own saved position.
  ''' </summary>
  Private Function SufijoFormulario() As String
    Dim Sufijo = Formulario.Text
    Sufijo = Sufijo.Replace(" ", "")
    Return Sufijo
  End Function
#End Region
#Region "Inicialización"
  ''' <summary>
  ''' The order matters: the form and viewer must exist before the menus are attached, and the file
  ''' must be loaded before the chosen action runs on it.
  ''' </summary>
  Public Sub New(Optional ByVal rutaArchivo As String = "", Optional ByVal accion As Acciones = Acciones.Abrir, Optional ByVal FormPadre As System.Windows.Forms.Form = Nothing, Optional ByVal TipoMenu As TipoMenus = TipoMenus.Ribbon, Optional Titulo As String = "{STR}", Optional pdfFirma_ As __PdfFirma = Nothing)
    CrearFormulario(Titulo)
    CrearVisor(pdfFirma_)
    Formulario.Controls.Add(Visor)
    Visor.Dock = DockStyle.Fill

    Select Case TipoMenu
      Case TipoMenus.Ribbon
        'Barras
        Dim Estilo_V As PdfViewerToolbarKind
        ' These are bit flags combined with Or, so the ribbon gets the main, interactive form and
        ' comment tabs together.
        Estilo_V = PdfViewerToolbarKind.Main Or PdfViewerToolbarKind.InteractiveForm Or PdfViewerToolbarKind.Comment
        Visor.CreateRibbon(Estilo_V)
        ' Read after CreateRibbon so the newly added ribbon is found among the form's controls; if
        ' it is not found, none of the custom groups are added.
        Dim cinta As RibbonControl = Me.Ribbon
        If cinta IsNot Nothing Then
          Dim rpg As New RibbonPageGroup("Firma")
          ' The signature group and the groups that follow are appended to the first existing
          ' ribbon page.
          cinta.Pages(0).Groups.Add(rpg)
          ' Kept in a field so Dispose can detach its click handler.
          _biFirmar = New BarButtonItem(cinta.Manager, "Firmar con certificado")
          _biFirmar.ImageOptions.DefaultSvgImage = __Imagenes.__DimeImagenSvgEnCarpeta("Encrypt", "{Images}")
          AddHandler _biFirmar.ItemClick, AddressOf Me.Firmar_ItemClick
          rpg.ItemLinks.Add(_biFirmar)

          'Boton seleccion        
          rpg = New RibbonPageGroup("Texto")
          cinta.Pages(0).Groups.Add(rpg)
          Dim bi = New BarButtonItem(cinta.Manager, "Info selección")
          AddHandler bi.ItemClick, AddressOf Me.InfoSeleccion_ItemClick
          rpg.ItemLinks.Add(bi)
          bi = New BarButtonItem(cinta.Manager, "Analizar texto")
          AddHandler bi.ItemClick, AddressOf Me.AnalizarTexto_ItemClick
          rpg.ItemLinks.Add(bi)
          bi = New BarButtonItem(cinta.Manager, "Extraer texto")
          AddHandler bi.ItemClick, AddressOf Me.ExtraerTexto_ItemClick
          rpg.ItemLinks.Add(bi)

          'Nuevas
          rpg = New RibbonPageGroup("Coordenadas")
          cinta.Pages(0).Groups.Add(rpg)
          'MI línea coordenadas
          _BSI_P = New BarStaticItem()
          rpg.ItemLinks.Add(_BSI_P)
          _BSI_X = New BarStaticItem()
          rpg.ItemLinks.Add(_BSI_X)
          _BSI_Y = New BarStaticItem()
          rpg.ItemLinks.Add(_BSI_Y)

          ' Every document and page editing command goes on this extra page.
          Dim page As RibbonPage = New RibbonPage("Edición")
          cinta.Pages.Add(page)
          'Edición de documentos
          rpg = New RibbonPageGroup("Documentos")
          page.Groups.Add(rpg)

          'Anexar documento completo
          bi = New BarButtonItem(cinta.Manager, "Anexar documento")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.AddFile, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.AnexarDocumento_ItemClick
          rpg.ItemLinks.Add(bi)

          'Insertar documento completo
          bi = New BarButtonItem(cinta.Manager, "Insertar/Combinar documento")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.Insert, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.InsertarCombinarOtroPDF_ItemClick
          rpg.ItemLinks.Add(bi)


          'Edición de páginas
          rpg = New RibbonPageGroup("Páginas")
          page.Groups.Add(rpg)


          'Nueva página
          bi = New BarButtonItem(cinta.Manager, "Nueva página")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.New_, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.NuevaPagina_ItemClick
          rpg.ItemLinks.Add(bi)

          'Insertar página nueva
          bi = New BarButtonItem(cinta.Manager, "Insertar página")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.Insert, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.InsertarPagina_ItemClick
          rpg.ItemLinks.Add(bi)

          'Eliminar página
          bi = New BarButtonItem(cinta.Manager, "Eliminar página")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.Remove, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.EliminarPagina_ItemClick
          rpg.ItemLinks.Add(bi)

          'Rotar página
          rpg = New RibbonPageGroup("Girar")
          page.Groups.Add(rpg)
          bi = New BarButtonItem(cinta.Manager, "Girar página (horario)")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.RotateClockwise, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.GirarPaginaHorario_ItemClick
          rpg.ItemLinks.Add(bi)
          bi = New BarButtonItem(cinta.Manager, "Girar página (antihorario)")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.RotateCounterClockwise, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.GirarPaginaAntihorario_ItemClick
          rpg.ItemLinks.Add(bi)
          'Girar todas
          bi = New BarButtonItem(cinta.Manager, "Girar todas (horario)")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.RotateClockwise, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.GirarTodasHorario_ItemClick
          rpg.ItemLinks.Add(bi)

          'Varios
          rpg = New RibbonPageGroup("Utilidades")
          page.Groups.Add(rpg)

          'Extraer paginas
          bi = New BarButtonItem(cinta.Manager, "Extraer páginas")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.Docs, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.ExtraerPaginas_ItemClick
          rpg.ItemLinks.Add(bi)
          'Extraer Imagen
          bi = New BarButtonItem(cinta.Manager, "Extraer imagen")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.Image, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.ExtraerImagen_ItemClick
          rpg.ItemLinks.Add(bi)
          'Copiar imagen
          bi = New BarButtonItem(cinta.Manager, "Copiar imagen")
          __Imagenes.__ColocarImagenSvg(bi, __Imagenes.ClavesSvgStr.Copy, New Size, "{Images}")
          AddHandler bi.ItemClick, AddressOf Me.ExtraerImagenPortapapeles_ItemClick
          rpg.ItemLinks.Add(bi)
        End If

      Case TipoMenus.Barras
        Visor.CreateBars()
    End Select

    ' Only a supplied parent turns the form into an MDI child; otherwise it stays a top-level
    ' window.
    If FormPadre Is Nothing Then
    Else
      Formulario.MdiParent = FormPadre
    End If
    ' With a path, the title is set by Visor_DocumentChanged when the document loads; without one,
    ' the bare title is set here.
    If rutaArchivo <> "" Then Visor.AbrirArchivo(rutaArchivo, True) Else Formulario.Text = _tituloFormulario
    Select Case accion
      Case Acciones.Imprimir
        Me.Imprimir()
      Case Acciones.Abrir
        Me.Show()
      Case Acciones.Firmar
        Me.Firmar()
    End Select
  End Sub
  ''' <summary>
  ''' Sizes the form to 80% of the primary screen's working area with a 10% margin. Example: a
  ''' 1920x1040 area gives 1536x832 at Left 192, Top 104.
  ''' </summary>
  Private Function CrearFormulario(titulo As String) As Boolean
    Formulario = New XtraForm()
    Dim ancho = Screen.PrimaryScreen.WorkingArea.Width
    Dim alto = Screen.PrimaryScreen.WorkingArea.Height
    Formulario.Width = ancho * 0.8
    Formulario.Height = alto * 0.8
    Formulario.Top = 0.1 * alto
    Formulario.Left = 0.1 * ancho
    _tituloFormulario = titulo
    ' The "{STR}" marker means no title was given, so a default is chosen by system language,
    ' English or Spanish.
    If titulo = "{STR}" Then
      If EVROLIN.Sistema.Idioma.EsIdioma("en") Then _tituloFormulario = "STR Pdf Viewer" Else _tituloFormulario = "STR Visor PDF"
    End If
    AddHandler Formulario.FormClosing, AddressOf Me.Formulario_FormClosing
    AddHandler Formulario.Load, AddressOf Me.Formulario_Load
    AddHandler Formulario.Activated, AddressOf Me.Formulario_Activated
    Return True
  End Function
  Private Function CrearVisor(Optional pdfFirma_ As __PdfFirma = Nothing) As Boolean
    ' The signature object, which can be Nothing, goes to the viewer; the PdfFirma property reads
    ' it back from there.
    Visor = New __StrVisorPdf(pdfFirma_)
    AddHandler Visor.DocumentChanged, AddressOf Me.Visor_DocumentChanged
    ' Only these two viewer events are attached; Dispose removes the same pair.
    AddHandler Visor.MouseMove, AddressOf Me.Visor_MouseMove
    Return True
  End Function
  Public Sub InfoSeleccion_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      If Not Visor.HaySeleccion Then
        DarMensaje("No hay selección")
      Else
        ' Shows each end of the selection twice: in raw document units rounded to whole numbers,
        ' and in centimetres to two decimals. The coordinate text and the selected text are then
        ' appended, all in one box.
        Dim seleccion As __PdfRectangulo = Visor.Seleccion
        Dim X0 = seleccion.X1_cm
        Dim Y0 = seleccion.Y1_cm
        Dim X1 = seleccion.X2_cm
        Dim Y1 = seleccion.Y2_cm
        Dim Cad = "PUNTOS " + vbCrLf +
                  "INICIO: Pagina " & seleccion.PaginaIni.ToString & vbCrLf +
                  "X1=" & seleccion.Point1.X.ToString("0") & vbCrLf +
                  "Y1=" & seleccion.Point1.Y.ToString("0") & vbCrLf + vbCrLf +
                  "FIN: Pagina " & seleccion.PaginaFin.ToString & vbCrLf +
                  "X2=" & seleccion.Point2.X.ToString("0") & vbCrLf +
                  "Y2=" & seleccion.Point2.Y.ToString("0") & vbCrLf + vbCrLf +
                  "CM " & vbCrLf +
                  "INICIO: Pagina " + seleccion.PaginaIni.ToString() + vbCrLf +
                  "X1=" + seleccion.X1_cm.ToString("0.##") + vbCrLf +
                  "Y1=" + seleccion.Y1_cm.ToString("0.##") + vbCrLf + vbCrLf +
                  "FIN: Pagina " + seleccion.PaginaFin.ToString() + vbCrLf +
                  "X2=" + seleccion.X2_cm.ToString("0.##") + vbCrLf +
                  "Y2=" + seleccion.Y2_cm.ToString("0.##") + vbCrLf + vbCrLf
        Cad += seleccion.TextoCoordenadas_cm & vbCrLf
        Cad += "TEXTO:" & vbCrLf
        ' The null-conditional call adds nothing to the text when the viewer has no processor.
        Cad += Visor.PdfProcessor?.ExtraerTexto(Visor.Seleccion, False)
        StrInputBox("Coordenadas:", Cad, False, False, "", False, True, False, False)
        seleccion = Nothing
      End If
    Catch ex As System.Exception
    End Try
  End Sub
  Public Sub AnalizarTexto_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim archivo As String = Me.ArchivoActual
      If archivo = "" Then DarMensaje("No hay documento cargado") : Exit Sub
      ' Gets the file path and the current selection, so the analysis can start from the selected
      ' area.
      Dim frmPdf As New FrmPdfAnalizarTexto(archivo, Visor.Seleccion)
      frmPdf.ShowDialog()
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub

#End Region
#Region "Edición documento"
  Private _BSI_P As BarStaticItem
  Private _BSI_X As BarStaticItem
  Private _BSI_Y As BarStaticItem
  Private _biFirmar As BarButtonItem
  Private _ultimoArchivoAbierto As String

  ''' <summary>
  ''' Parses the page out of a caption such as "Pag:3" to give 3. It is the page under the mouse at
  ''' its last move over the viewer, not the scrolled page; in Barras mode the caption is missing
  ''' and the empty string is parsed instead.
  ''' </summary>
  Private ReadOnly Property PaginaActual As Integer
    Get
      Dim pag_s = ""
      If _BSI_P IsNot Nothing Then
        pag_s = _BSI_P.Caption.Replace("Pag:", "")
      End If
      Return pag_s.A_Integer(False)
    End Get
  End Property

  Public Sub InsertarPagina_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim archivo As String = Me.ArchivoActual
      Dim pdf_p As __PdfProcessor = Me.PdfProcessor
      If pdf_p Is Nothing Then DarMensaje("No hay documento") : Exit Sub
      ' Edit sequence shared by all editing handlers: close the viewer's document, change the file
      ' through the processor, close the processor, then reload the saved path so the viewer shows
      ' the changed file.
      If pdf_p.Conectado Then
        Dim Pagina = PaginaActual
        Visor.CloseDocument()
        Dim res = pdf_p.InsertarPagina(Pagina)
        pdf_p.Cerrar() 'Debemos cerrar la instancia de pdf
        CargarArchivo(archivo)
        If res Then DarMensaje("Página insertada")
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub

  ''' <summary>
  ''' Errors are shown to the user instead of thrown, so a failed reload does not abort the caller's
  ''' confirmation message.
  ''' </summary>
  Private Function CargarArchivo(archivo As String) As Boolean
    Try
      Visor.LoadDocument(archivo)
      Return True
    Catch ex As Exception
      MostrarError(ex, "")
      Return False
    End Try
  End Function
  Public Sub InsertarCombinarOtroPDF_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim archivo As String = Me.ArchivoActual
      If String.IsNullOrWhiteSpace(archivo) Then DarMensaje("No hay archivo abierto") : Exit Sub
      Dim pdf_p As __PdfProcessor = Me.PdfProcessor
      If pdf_p Is Nothing Then DarMensaje("No hay documento") : Exit Sub
      If pdf_p.Conectado Then
        Dim pagina = PaginaActual
        ' The dialog gets the processor and the hovered page, and returns the file, the page
        ' range, the insert position and whether to combine.
        Dim frmPdf As New FrmPdfCombinar(pdf_p, pagina)
        If frmPdf.ShowDialog = Windows.Forms.DialogResult.OK Then
          Visor.CloseDocument()
          ' The viewer is closed only after the user confirms, so cancelling leaves the open
          ' document untouched.
          Dim res = pdf_p.AnexarDocumento(frmPdf.RutaDocInsertar, frmPdf.RangoPaginas, frmPdf.PosicionPaginaInsercion, frmPdf.Combinar)
          pdf_p.Cerrar() 'Debemos cerrar la instancia de pdf
          CargarArchivo(archivo)
          If res Then DarMensaje("OK")
        Else
          DarMensaje("Cancelado")
        End If
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  Public Sub AnexarDocumento_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim archivo As String = Me.ArchivoActual
      If String.IsNullOrWhiteSpace(archivo) Then DarMensaje("No hay archivo abierto") : Exit Sub
      Dim pdf_p As __PdfProcessor = Me.PdfProcessor
      If pdf_p Is Nothing Then DarMensaje("No hay documento") : Exit Sub
      If pdf_p.Conectado Then
        Visor.CloseDocument()
        ' Same call as the insert/combine button, but with an empty path and range, an insert
        ' position of Integer.MaxValue (past any page count) and combining turned off.
        Dim res = pdf_p.AnexarDocumento("", "", Integer.MaxValue, False)
        pdf_p.Cerrar() 'Debemos cerrar la instancia de pdf
        CargarArchivo(archivo)
        If res Then DarMensaje("Documento anexado")
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  Public Sub NuevaPagina_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim archivo As String = Me.ArchivoActual
      If String.IsNullOrWhiteSpace(archivo) Then DarMensaje("No hay archivo abierto") : Exit Sub
      Dim pdf_p As __PdfProcessor = Me.PdfProcessor
      If pdf_p Is Nothing Then DarMensaje("No hay documento") : Exit Sub
      If pdf_p.Conectado Then
        Visor.CloseDocument()
        Dim res = pdf_p.NuevaPagina()
        pdf_p.Cerrar() 'Debemos cerrar la instancia de pdf
        CargarArchivo(archivo)
        If res Then DarMensaje("Página creada")
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  Public Sub EliminarPagina_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim archivo As String = Me.ArchivoActual
      If String.IsNullOrWhiteSpace(archivo) Then DarMensaje("No hay archivo abierto") : Exit Sub
      ' The hovered page is offered as the default; the number parsed afterwards from pag_s is the
      ' page deleted.
      Dim pag_s = ""
      If _BSI_P IsNot Nothing Then
        pag_s = _BSI_P.Caption.Replace("Pag:", "")
      End If
      If StrInputBox("Página que desea borrar", pag_s, True, False, "", False, False, True, False) Then
        Dim pdf_p As __PdfProcessor = Me.PdfProcessor
        If pdf_p Is Nothing Then DarMensaje("No hay documento") : Exit Sub
        If pdf_p.Conectado Then
          Visor.CloseDocument()
          Dim res = pdf_p.EliminarPagina(pag_s.A_Integer(False))
          pdf_p.Cerrar() 'Debemos cerrar la instancia de pdf
          CargarArchivo(archivo)
          ' Success only shows a brief message, while failure uses a blocking box that names the
          ' page.
          If res Then DarMensaje("Página borrada") Else MsgBox("Error borrando la página " + pag_s)
        End If
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  Public Sub GirarPaginaHorario_ItemClick(sender As Object, e As ItemClickEventArgs)
    GirarPaginaActual()
  End Sub
  Public Sub GirarPaginaAntihorario_ItemClick(sender As Object, e As ItemClickEventArgs)
    ' A negative angle turns the page counterclockwise; the clockwise button uses the default of
    ' 90.
    GirarPaginaActual(-90)
  End Sub
  Public Sub GirarTodasHorario_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim archivo As String = Me.ArchivoActual
      If String.IsNullOrWhiteSpace(archivo) Then DarMensaje("No hay archivo abierto") : Exit Sub
      ' The hovered page is read before the document is closed, so the same page can be shown
      ' again after reloading.
      Dim pag_s = ""
      If _BSI_P IsNot Nothing Then
        pag_s = _BSI_P.Caption.Replace("Pag:", "")
      End If
      Dim pdf_p As __PdfProcessor = Me.PdfProcessor
      If pdf_p Is Nothing Then DarMensaje("No hay documento") : Exit Sub
      If pdf_p.Conectado Then
        Dim todoOk = True
        Visor.CloseDocument()
        ' A failure is reported, but the processor is still closed and the file reloaded.
        If Not pdf_p.GirarTodasLasPaginas() Then
          todoOk = False
          DarMensaje("Error girando las páginas")
        End If
        pdf_p.Cerrar() 'Debemos cerrar la instancia de pdf
        Me.CargarArchivo(archivo)
        Visor.CurrentPageNumber = pag_s.A_Integer(False)
      Else
        DarMensaje("No hay documento")
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  ''' <summary>
  ''' Rotates the hovered page by the given angle in degrees, 90 by default. It returns False when
  ''' no file is open, there is no processor, the processor is not connected, the rotation fails, or
  ''' an error occurs.
  ''' </summary>
  Private Function GirarPaginaActual(Optional angulo As Integer = 90) As Boolean
    Try
      Dim archivo As String = Me.ArchivoActual
      If String.IsNullOrWhiteSpace(archivo) Then DarMensaje("No hay archivo abierto") : Return False
      Dim pag_s = ""
      If _BSI_P IsNot Nothing Then
        pag_s = _BSI_P.Caption.Replace("Pag:", "")
      End If
      Dim pdf_p As __PdfProcessor = Me.PdfProcessor
      If pdf_p Is Nothing Then DarMensaje("No hay documento") : Return False
      If pdf_p.Conectado Then
        Visor.CloseDocument()
        Dim res = pdf_p.GirarPagina(pag_s.A_Integer(False), angulo)
        pdf_p.Cerrar() 'Debemos cerrar la instancia de pdf
        Me.CargarArchivo(archivo)
        ' Reloading resets the view, so the rotated page is shown again by its number.
        Visor.CurrentPageNumber = pag_s.A_Integer(False)
        If res Then
          Return True
        Else
          MsgBox("Error girando la página " + pag_s)
          Return False
        End If
      Else
        DarMensaje("No hay documento")
        Return False
      End If
    Catch ex As Exception
      MostrarError(ex, "")
      Return False
    End Try

  End Function
  Public Sub ExtraerImagen_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      If ArchivoActual = "" Then DarMensaje("No hay documento cargado") : Exit Sub
      Dim archivo As String = ""
      ' The call fills archivo with the path of the created image; the alert appears only when it
      ' reports success and hides itself after 7000 ms.
      If Visor.SeleccionExtraerImagen(archivo) Then
        DarAlerta(Nothing, "PDF", "Imagen creada" & vbCrLf & archivo, "", Nothing, Nothing, 7000, DevExpress.XtraBars.Alerter.AlertFormLocation.BottomRight)
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  Public Sub ExtraerImagenPortapapeles_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      If ArchivoActual = "" Then DarMensaje("No hay documento cargado") : Exit Sub
      If Visor.SeleccionExtraerImagenPortapapeles() Then
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  Public Sub ExtraerPaginas_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim paginas_generados = 0
      ' With no document open, the extraction screen opens with no source file and no coordinates.
      ' Otherwise a separate processor is opened on the current file and the selection's
      ' coordinates are passed in.
      If ArchivoActual = "" Then
        If __PdfProcessor.__WinPantallaExtraerPaginas("", "", paginas_generados) Then MsgBox(paginas_generados & " documentos generados")
      Else
        Dim pdf_v = New __PdfProcessor(Me.ArchivoActual)
        If pdf_v.Conectado Then
          Dim coordenadas As String = Visor.Seleccion.TextoCoordenadas_cm
          If pdf_v.WinPantallaExtraerPaginas(coordenadas, paginas_generados) Then MsgBox(paginas_generados & " documentos generados")
        Else
          MsgBox("Error cargando " & Me.ArchivoActual)
        End If
      End If
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub

  Public Sub Firmar_ItemClick(sender As Object, e As ItemClickEventArgs)
    Firmar()
  End Sub
  Public Sub ExtraerTexto_ItemClick(sender As Object, e As ItemClickEventArgs)
    Try
      Dim pdf_p As __PdfProcessor = Me.PdfProcessor
      If pdf_p Is Nothing OrElse Not pdf_p.Conectado Then
        DarMensaje("No hay documento")
        Exit Sub
      End If
      ' The default page is where the selection starts; 0 or less skips the area prompt and goes
      ' straight to extracting from that page number.
      Dim page As String = Visor.Seleccion.PaginaIni.ToString
      If StrInputBox("Pagina", page, True, False, "", False, False, True, False) Then
        Dim paginaSeleccionada = page.A_Integer(False)
        Dim docArea As DevExpress.Pdf.PdfDocumentArea = Nothing
        Dim textoSinRecorte, textoRecortado, textoFinal As String
        If paginaSeleccionada > 0 Then
          ' Page numbers start at 1 but the Pages list starts at 0, so page 1 is Pages(0).
          Dim pagina As PdfPage = pdf_p.Processor.Document.Pages(paginaSeleccionada - 1)
          Dim RecortePagina = pagina.CropBox
          Dim coordenadas As String
          ' The selection's rectangle is offered only when it starts on the chosen page; otherwise
          ' the whole crop box, from 0;0 to its width and height in centimetres, is offered.
          If Visor.Seleccion.Hay AndAlso Visor.Seleccion.PaginaIni = paginaSeleccionada Then
            coordenadas = Visor.Seleccion.TextoCoordenadas_cm
          Else
            coordenadas = "0;0;" + __PdfRectangulo.__A_cm(RecortePagina.Width).ToString("0.##") + ";" + __PdfRectangulo.__A_cm(RecortePagina.Height).ToString("0.##")
          End If
          If StrInputBox("Coordenadas" & vbCrLf & "(Izda;abajo;dcha;arriba)", coordenadas, False, False, "", False, False, False, False) Then
            ' The edited text is in centimetres, ordered left;bottom;right;top, and each value is
            ' converted back to document units before the rectangle is built.
            Dim x0 As Double = __PdfRectangulo.__A_pdf(EVROLIN.Datos.VCad(coordenadas, ";").A_Double(False))
            Dim y0 As Double = __PdfRectangulo.__A_pdf(EVROLIN.Datos.VCad(coordenadas, ";").A_Double(False))
            Dim x1 As Double = __PdfRectangulo.__A_pdf(EVROLIN.Datos.VCad(coordenadas, ";").A_Double(False))
            Dim y1 As Double = __PdfRectangulo.__A_pdf(EVROLIN.Datos.VCad(coordenadas, ";").A_Double(False))
            Dim rectanguloSeleccionado As PdfRectangle = New PdfRectangle(x0, y0, x1, y1)
            docArea = New PdfDocumentArea(paginaSeleccionada, rectanguloSeleccionado)
          End If
        End If
        ' If the user cancels the coordinates box, docArea stays Nothing and the whole page is
        ' extracted.
        If docArea Is Nothing Then
          textoSinRecorte = pdf_p.ExtraerTexto(paginaSeleccionada, False)
          textoRecortado = pdf_p.ExtraerTexto(paginaSeleccionada, True)
        Else
          textoSinRecorte = pdf_p.ExtraerTexto(docArea, False)
          textoRecortado = pdf_p.ExtraerTexto(docArea, True)
        End If
        ' Text is extracted both without and with clipping to the crop box; the clipped version is
        ' shown after a marker line only when it differs.
        If textoSinRecorte = textoRecortado Then
          textoFinal = textoSinRecorte
        Else
          textoFinal = textoSinRecorte & vbCrLf & vbCrLf & "ClipToCropBox=true" & vbCrLf & vbCrLf & textoRecortado
        End If
        StrInputBox("Texto extraido:", textoFinal, False, False, "", True, True, False, False)
      End If
      ' Runs on every path past the first check, including a cancelled page prompt.
      pdf_p.Cerrar()
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub

#End Region
#Region "Eventos visor"
  Private Sub Visor_DocumentChanged(sender As Object, e As DevExpress.XtraPdfViewer.PdfDocumentChangedEventArgs)
    Try
      ' An empty path, as when a document is closed, keeps the previous value, so
      ' UltimoArchivoAbierto still holds the last real file.
      If e.DocumentFilePath <> "" Then _ultimoArchivoAbierto = e.DocumentFilePath
      If Formulario IsNot Nothing Then Formulario.Text = _tituloFormulario + "  " + Me.ArchivoActual
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  ''' <summary>
  ''' Shows the ribbon customization form and status bar positions, then the clicked page and its
  ''' centimetre coordinates; this constructor never attaches it as a handler.
  ''' </summary>
  Private Sub Visor_MouseClick(sender As Object, e As MouseEventArgs)
    Try
      Ribbon.ShowCustomizationForm()
      MsgBox(Ribbon.StatusBar.Location.ToString)
      Ribbon.StatusBar.AutoHeight = True
      MsgBox(Ribbon.StatusBar.Location.ToString)
      Dim pos = Visor.GetDocumentPosition(e.Location, True)
      MessageBox.Show(String.Format("Pagina {0}  X:{1:0.##} Y:{2:0.##}", pos.PageNumber, __PdfRectangulo.__A_cm(pos.Point.X), __PdfRectangulo.__A_cm(pos.Point.Y)))
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub
  Private Sub Visor_MouseMove(sender As Object, e As MouseEventArgs)
    Try
      ' The status items exist only in Ribbon mode. Errors are swallowed because this runs on
      ' every mouse move and must never raise a dialog.
      If _BSI_P IsNot Nothing Then
        Dim pos = Visor.GetDocumentPosition(e.Location, True)
        _BSI_P.Caption = String.Format("Pag:{0:0}", pos.PageNumber)
        _BSI_X.Caption = String.Format("X:{0:0.##}", __PdfRectangulo.__A_cm(pos.Point.X))
        _BSI_Y.Caption = String.Format("Y:{0:0.##}", __PdfRectangulo.__A_cm(pos.Point.Y))
      End If
    Catch ex As Exception
    End Try
  End Sub

#End Region
#Region "IDisposable Support"
  ''' <summary>
  ''' Set after the first Dispose call so that later calls do nothing.
  ''' </summary>
  Private disposedValue As Boolean ' Para detectar llamadas redundantes

  ' IDisposable
  Protected Overridable Sub Dispose(disposing As Boolean)
    If Not Me.disposedValue Then
      If disposing Then
        ' Removes the handlers added in CrearVisor, CrearFormulario and the constructor's
        ' signature button, then disposes the viewer before the form that contains it.
        RemoveHandler Visor.DocumentChanged, AddressOf Me.Visor_DocumentChanged
        RemoveHandler Visor.MouseMove, AddressOf Me.Visor_MouseMove
        Visor.Dispose()
        If _biFirmar IsNot Nothing Then RemoveHandler _biFirmar.ItemClick, AddressOf Me.Firmar_ItemClick
        RemoveHandler Formulario.FormClosing, AddressOf Me.Formulario_FormClosing
        RemoveHandler Formulario.Load, AddressOf Me.Formulario_Load
        RemoveHandler Formulario.Activated, AddressOf Me.Formulario_Activated
        Formulario.Dispose()
      End If
      Me.disposedValue = True
    End If
  End Sub

  ' Visual Basic agregó este código para implementar correctamente el modelo descartable.
  Public Sub Dispose() Implements IDisposable.Dispose
    ' No cambie este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
#End Region
End Class
