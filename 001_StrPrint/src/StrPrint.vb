' Queues text, lines, rectangles, circles, images and page breaks, then renders them page by page
' to a printer, a print preview, a caller's Graphics, a new bitmap or the SelraTra editor. A
' caller picks the output with an Iniciar method, queues objects through NuevoObjeto or its Dibuja
' and Imprime wrappers, and then calls IniciaImpresion. Each object carries a tag: P for the first
' page, T for every page, N for normal flow and U for the last page. Pd_ImprimirPagina runs these
' passes through ImprimirObjetos and resumes normal flow after UltimoObjetoImpreso, while a shared
' millimetre text cursor bounded by Ymm_Minima and Ymm_Maxima decides placement and page breaks.
Imports System.Drawing.Printing
Imports TallaVik

Public Class StrPrint
    ''' <summary>
    ''' Print-run state. Iniciando makes the next page draw the first-page objects, and EnProceso
    ''' covers the pages after it. Finalizando is set once normal flow runs out or an error occurs,
    ''' and that is what stops the SelraTra loop in IniciaImpresion.
    ''' </summary>
    Enum EstadoActual
        Iniciando
        EnProceso
        Finalizando
    End Enum
    Private EstadoImpresion As EstadoActual

    ''' <summary>
    ''' Optional progress bar. IniciaImpresion sets its Maximum to the object count, and each page
    ''' sets Value to the last normal object handled before it and Tag to the page number.
    ''' </summary>
    Public BarraInfo As ProgressBar

    ''' <summary>
    ''' Alias members share the value of the device they map to, so any Select Case on Impresora,
    ''' VistaPrevia, SuperficieDibujo, SelraTra or Imagen also handles the old names.
    ''' </summary>
    Enum TiposDispositivos
        Impresora
        VistaPrevia
        SuperficieDibujo
        SelraTra
        Archivo
        DXF
        Imagen
        ' Nombres anteriores de los dispositivos (STR): cada uno es el dispositivo que hace ese trabajo
        Winstrlib = SelraTra
        Pantalla_pag_cm = VistaPrevia
        Pantalla_pag_pix = SuperficieDibujo
        ImageFromScreenCopy = Imagen
        ClipBoard = Imagen
        PDF = Impresora
    End Enum

    ''' <summary>
    ''' Selected output, set by the Iniciar methods and read by most rendering steps to choose how
    ''' each object is drawn.
    ''' </summary>
    Private mvarDispositivo As TiposDispositivos
    ''' <summary>
    ''' Only stored by IniciarArchivo and IniciarDXF; IniciaImpresion produces no output for those
    ''' two devices and returns False.
    ''' </summary>
    Public Property Archivo As String
    Private mvarError As String
    ''' <summary>
    ''' Holds the full exception text from the last failure caught in the constructor, an Iniciar
    ''' method or Pd_ImprimirPagina; it is never cleared after a later success.
    ''' </summary>
    Public ReadOnly Property ErrorDispositivo() As String
        Get
            Return mvarError
        End Get
    End Property

    ''' <summary>
    ''' First page number. PaginaActual starts one below it because Pd_ImprimirPagina increments
    ''' before drawing.
    ''' </summary>
    Private mvarNumeroPaginaInicial As Integer

    Public Property Dispositivo() As TiposDispositivos
        Get
            Return mvarDispositivo
        End Get
        Set(ByVal Value As TiposDispositivos)
            mvarDispositivo = Value
        End Set
    End Property


    ''' <summary>
    ''' Printer settings used by the PrintDocument and, while Ymm_Maxima is still 0, by
    ''' HayQueSaltarPagina to derive the page bottom from the default paper height.
    ''' </summary>
    Private mvarImpresora As System.Drawing.Printing.PrinterSettings

    Public Property Impresora() As System.Drawing.Printing.PrinterSettings
        Get
            Return mvarImpresora
        End Get
        Set(ByVal Value As System.Drawing.Printing.PrinterSettings)
            mvarImpresora = Value
        End Set
    End Property

    ''' <summary>
    ''' Created anew on every printer or preview run; its PrintPage event is what calls
    ''' Pd_ImprimirPagina once per page.
    ''' </summary>
    Private pd As PrintDocument
    ''' <summary>
    ''' Page counter used for the {NP} and {PAGINA} substitutions and passed to SelraTra along with
    ''' images.
    ''' </summary>
    Private PaginaActual As Integer
    ''' <summary>
    ''' Index in Objetos of the last normal-flow object handled; the next page resumes at this index
    ''' plus one.
    ''' </summary>
    Private UltimoObjetoImpreso As Integer

    ''' <summary>
    ''' Font used for height estimates in HayQueSaltarPagina; when it is Nothing, AsignaFuente falls
    ''' back to Courier New 10.
    ''' </summary>
    Private UltimaFuente As Font

    ''' <summary>
    ''' Offset added to the X of every text drawn on a Graphics device, after the alignment shift.
    ''' </summary>
    Private mvarTabulacionTexto_mm As Single

    ''' <summary>
    ''' Editor target for the SelraTra device. It is created by IniciarSelraTra and must exist
    ''' before IniciaImpresion runs with that device.
    ''' </summary>
    Public Property SelraTra As SelraTra.ClassSelraTra

    ''' <summary>
    ''' Text cursor in millimetres. Coordinates of -1 on text and images resolve to it,
    ''' ImprimirTexto moves it, and every new page puts Y back to Ymm_Minima.
    ''' </summary>
    Private XmmActual_Texto As Single
    Private YmmActual_Texto As Single

    ''' <summary>
    ''' Top of the normal-flow area: flow objects never start above it, and page breaks return the
    ''' cursor to it.
    ''' </summary>
    Private mvarYmm_Minima As Single
    ''' <summary>
    ''' Bottom limit for normal flow, where zero means not yet known. It is recalculated on each
    ''' printed page, set to 290 for SelraTra, and otherwise derived from the printer's default
    ''' paper size.
    ''' </summary>
    Private mvarYmm_Maxima As Single
    ''' <summary>
    ''' End point of the last line or rectangle queued. The relative overloads and the
    ''' two-coordinate DibujaLinea overloads use it as their start point.
    ''' </summary>
    Private Ultima_X As Single
    Private Ultima_Y As Single

    ''' <summary>
    ''' One queued object. Tipo selects the drawing action and Ubicacion selects the pass (P, T, N
    ''' or U) in which it is drawn. Fields a caller leaves out keep their defaults, which is -1 for
    ''' coordinates coming from NuevoObjeto.
    ''' </summary>
    Private Class ObjetoImpresion
        Public Property Tipo As String
        Public Property Texto As String
        Public Property Ubicacion As String
        Public Property Fuente As Font
        Public Property X1_mm As Single
        Public Property Y1_mm As Single
        Public Property X2_mm As Single
        Public Property Y2_mm As Single
        Public Property Alineacion As Integer
        ''' <summary>
        ''' Line count for SL and CS objects; rectangles store their ColorMarco here.
        ''' </summary>
        Public Property Lineas As Integer
        Private mvarColor As Color
        Public Property Pluma As Pen
        Public Property Brocha As Brush
        Public Property Radio_mm As Single
        Public Property Imagen As Bitmap
        Sub New(Ubicacion_P_U_T_N As String)
            Me.Ubicacion = Ubicacion_P_U_T_N
        End Sub
    End Class
    ''' <summary>
    ''' One-based store: index 0 is never filled, and slots past NObjetos are spare capacity.
    ''' </summary>
    Private Objetos() As ObjetoImpresion
    ''' <summary>
    ''' Count of queued objects and the highest used index in Objetos. It is only ever incremented,
    ''' so objects accumulate across runs of the same instance.
    ''' </summary>
    Private NObjetos As Integer


    ''' <summary>
    ''' Bitmap created by IniciarImagen; SD_ImagenRestaurar and SD_ImagenGuardar work on it.
    ''' </summary>
    Private mvarImagen As System.Drawing.Image

    ''' <summary>
    ''' Drawing helper whose Superficie is the Graphics that shapes, text and images go to. For
    ''' printer and preview it starts without a surface and receives each page's Graphics.
    ''' </summary>
    Private Dib As EVROLIN.Dibujo.__Dibujo

    ''' <summary>
    ''' Forwards to the helper's surface. Until an Iniciar method or IniciaImpresion has created the
    ''' helper, it reads Nothing and ignores writes.
    ''' </summary>
    Public Property Superficie As Graphics
        Get
            If Dib IsNot Nothing Then
                Return Dib.Superficie
            Else
                Return Nothing
            End If
        End Get
        Set(value As Graphics)
            If Dib IsNot Nothing Then
                Dib.Superficie = value
            End If
        End Set
    End Property

    Public Property NumeroPaginaInicial As Integer
        Get
            Return mvarNumeroPaginaInicial
        End Get
        Set(ByVal Value As Integer)
            mvarNumeroPaginaInicial = Value
        End Set
    End Property

    Public Property Ymm_Minima() As Single
        Get
            Return mvarYmm_Minima
        End Get
        Set(ByVal Value As Single)
            mvarYmm_Minima = Value
        End Set
    End Property

    Public Property Ymm_Maxima() As Single
        Get
            Return mvarYmm_Maxima
        End Get
        Set(ByVal Value As Single)
            mvarYmm_Maxima = Value
        End Set
    End Property

    Public Property TabulacionTexto_mm() As Single
        Get
            Return mvarTabulacionTexto_mm
        End Get
        Set(ByVal Value As Single)
            mvarTabulacionTexto_mm = Value
        End Set
    End Property

    ''' <summary>
    ''' Expose the text cursor so callers can read or place it between steps. Values set here are
    ''' overwritten before normal flow begins on each page.
    ''' </summary>
    Public Property XmmTexto() As Single
        Get
            Return XmmActual_Texto
        End Get
        Set(ByVal Value As Single)
            XmmActual_Texto = Value
        End Set
    End Property

    Public Property YmmTexto() As Single
        Get
            Return YmmActual_Texto
        End Get
        Set(ByVal Value As Single)
            YmmActual_Texto = Value
        End Set
    End Property

    ''' <summary>
    ''' Expose the end point used by relative lines; setting them moves the start of the next
    ''' DibujaLineaR or two-coordinate DibujaLinea call.
    ''' </summary>
    Public Property Xmm_actual() As Single
        Get
            Return Ultima_X
        End Get
        Set(ByVal Value As Single)
            Ultima_X = Value
        End Set
    End Property

    Public Property Ymm_actual() As Single
        Get
            Return Ultima_Y
        End Get
        Set(ByVal Value As Single)
            Ultima_Y = Value
        End Set
    End Property

    Public Property Imagen() As System.Drawing.Image
        Get
            Return mvarImagen
        End Get
        Set(ByVal Value As System.Drawing.Image)
            mvarImagen = Value
        End Set
    End Property


    ''' <summary>
    ''' The only setup is a first page number of 1; the Try sends any failure to ErrorDispositivo.
    ''' </summary>
    Public Sub New()
        Try
            mvarNumeroPaginaInicial = 1
        Catch ex As Exception
            mvarError = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="ImpresoraDestino">Pasar con la impresora elegida. Si lo dejas Nothing, cogerá la impresora predefinida de windows.</param>
    ''' <returns></returns>
    Public Function IniciarImpresora(Optional ByVal ImpresoraDestino As PrinterSettings = Nothing) As Boolean
        ' Only records the device and the printer settings; nothing is printed until
        ' IniciaImpresion.
        Try
            mvarDispositivo = TiposDispositivos.Impresora
            If ImpresoraDestino Is Nothing Then
                mvarImpresora = New PrinterSettings
            Else
                mvarImpresora = ImpresoraDestino
            End If
        Catch ex As Exception
            mvarError = ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="ImpresoraDestino">Pasar con la impresora elegida. Si lo dejas Nothing, cogerá la impresora predefinida de windows.</param>
    ''' <returns></returns>
    Public Function IniciarVistaPrevia(Optional ByVal ImpresoraDestino As PrinterSettings = Nothing) As Boolean
        ' Same setup as IniciarImpresora, but it selects the preview dialog; the settings still
        ' supply the page size.
        Try
            mvarDispositivo = TiposDispositivos.VistaPrevia
            If ImpresoraDestino Is Nothing Then
                mvarImpresora = New PrinterSettings
            Else
                mvarImpresora = ImpresoraDestino
            End If
        Catch ex As Exception
            mvarError = ex.ToString
        End Try
    End Function

    Public Function IniciarImagen(Ancho_mm As Integer, Alto_mm As Integer) As Boolean
        Try
            mvarDispositivo = TiposDispositivos.Imagen
            ' The Bitmap size is in pixels, while drawing on it uses millimetres because of the
            ' PageUnit set below, so the size is turned into pixels at the bitmap's 96 dpi.
            mvarImagen = New Bitmap(CInt(EVROLIN.Dibujo.Convertir.mm_a_pixel(96, Ancho_mm)), CInt(EVROLIN.Dibujo.Convertir.mm_a_pixel(96, Alto_mm)))
            ' Fixing the resolution at 96 dpi makes the millimetre PageUnit map onto the same
            ' pixel grid that was used to size the bitmap.
            CType(mvarImagen, Bitmap).SetResolution(96, 96)
            ' The Graphics comes from the bitmap, so everything drawn later lands in Imagen.
            Dib = New EVROLIN.Dibujo.__Dibujo(Graphics.FromImage(mvarImagen))
            Dib.Superficie.PageUnit = GraphicsUnit.Millimeter
        Catch ex As Exception
            mvarError = ex.ToString
        End Try
    End Function

    Public Function IniciarSelraTra() As Boolean
        Try
            mvarDispositivo = TiposDispositivos.SelraTra
            ' Creates a fresh editor on each call. IniciaImpresion calls IniciarEditor again
            ' before writing and MostrarEditor after the last page.
            SelraTra = New SelraTra.ClassSelraTra
            SelraTra.IniciarEditor()
        Catch ex As Exception
            mvarError = ex.ToString
        End Try
    End Function

    Public Function IniciarSuperficieDibujo(SuperficieDestino As Graphics) As Boolean
        Try
            mvarDispositivo = TiposDispositivos.SuperficieDibujo
            Dib = New EVROLIN.Dibujo.__Dibujo(SuperficieDestino)
            ' Switches the caller's Graphics to millimetres, and that change stays on the object
            ' after printing.
            Dib.Superficie.PageUnit = GraphicsUnit.Millimeter
        Catch ex As Exception
            mvarError = ex.ToString
        End Try
    End Function

    Public Function IniciarArchivo(NombreArchivo As String) As Boolean
        Try
            mvarDispositivo = TiposDispositivos.Archivo
            Me.Archivo = NombreArchivo
        Catch ex As Exception
            mvarError = ex.ToString
        End Try
    End Function

    Public Function IniciarDXF(NombreArchivo As String) As Boolean
        Try
            mvarDispositivo = TiposDispositivos.DXF
            Me.Archivo = NombreArchivo
        Catch ex As Exception
            mvarError = ex.ToString
        End Try
    End Function


    ''' <summary>
    ''' Runs the queued objects through the selected device. Call it after an Iniciar method and
    ''' after queuing. Errors go to RespError and make it return False.
    ''' </summary>
    Public Function IniciaImpresion(Optional ByRef RespError As String = "") As Boolean
        Dim RespBarra As Boolean
        Dim Resp As Boolean
        Try
            ' Pd_ImprimirPagina increments before drawing, so with the default start of 1 the
            ' first page is numbered 1.
            PaginaActual = mvarNumeroPaginaInicial - 1
            EstadoImpresion = EstadoActual.Iniciando
            ' Normal flow starts again from object 1 on every run, not after the last one printed
            ' by the previous run.
            UltimoObjetoImpreso = 0
            ' The bar is shown only if it was hidden. RespBarra remembers this, so Finally hides
            ' only a bar that this call made visible.
            If BarraInfo IsNot Nothing And NObjetos > 0 Then
                BarraInfo.Maximum = NObjetos
                If Not BarraInfo.Visible Then
                    BarraInfo.Visible = True
                    RespBarra = True
                End If
            End If
            Select Case mvarDispositivo
                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia
                    ' The helper starts with no surface; each PrintPage call gives it that page's
                    ' Graphics.
                    Dib = New EVROLIN.Dibujo.__Dibujo(Nothing)
                    pd = New PrintDocument
                    'asignamos una función controladora del evento de impresión
                    AddHandler pd.PrintPage, AddressOf Pd_ImprimirPagina
                    'asignamos la impresora elegida
                    pd.PrinterSettings = mvarImpresora
                    'imprimimos o lanzamos la vista previa en pantalla
                    If mvarDispositivo = TiposDispositivos.Impresora Then
                        pd.Print()
                    Else
                        Dim pag As New PrintPreviewDialog ' creo un dialogo de vista preliminar
                        pag.Document = pd
                        ' The dialog is given bounds 100 pixels inside the screen's working area
                        ' on each side and is then opened maximised and modal. ShowDialog returns
                        ' only when the user closes it.
                        pag.DesktopLocation = New System.Drawing.Point(0, 0)
                        Dim r = My.Computer.Screen.WorkingArea
                        r.Inflate(-100, -100)
                        pag.DesktopBounds = r
                        pag.StartPosition = FormStartPosition.CenterParent
                        pag.WindowState = FormWindowState.Maximized
                        pag.ShowDialog()
                    End If
                    Resp = True
                Case TiposDispositivos.SelraTra
                    ' SelraTra has no PrintDocument, so pages are produced by calling the page
                    ' routine directly, with no event arguments, until it reports Finalizando. The
                    ' event arguments are only touched for printer and preview.
                    Dib = New EVROLIN.Dibujo.__Dibujo(Nothing)
                    SelraTra.IniciarEditor()
                    ' Fixed page bottom for the editor. Text sent to SelraTra does not move the Y
                    ' cursor, so page breaks there come from S objects or CS checks. Each CS check
                    ' counts 0.45 per line from the current Y, because the helper has no surface.
                    mvarYmm_Maxima = 290
                    Do
                        Pd_ImprimirPagina(Nothing, Nothing)
                        If EstadoImpresion = EstadoActual.Finalizando Then
                            Exit Do
                        End If
                    Loop
                    SelraTra.MostrarEditor("")
                    Resp = True
                ' Only one pass runs here. SaltaPagina does nothing for these devices, so a break
                ' ends the pass, and the later normal objects and all last-page objects are not
                ' drawn.
                Case TiposDispositivos.SuperficieDibujo, TiposDispositivos.Imagen
                    If Dib.Superficie Is Nothing Then
                        MsgBox("Superficie de dibujo mal definida")
                    Else
                        Pd_ImprimirPagina(Nothing, Nothing)
                        Resp = True
                    End If
                Case TiposDispositivos.Archivo

                Case TiposDispositivos.DXF


            End Select
            ' Reset after the run; the next IniciaImpresion recomputes it from
            ' NumeroPaginaInicial.
            PaginaActual = 0
            Return Resp
        Catch ex As Exception
            RespError = "IniciaImpresion:" & vbCrLf & ex.Message
        Finally
            Try
                If RespBarra Then BarraInfo.Visible = False
            Catch ex As Exception

            End Try
        End Try
    End Function
    Private Function ImprimirObjetosNormales(e As System.Drawing.Printing.PrintPageEventArgs, ByRef RespHaySalto As Boolean, Optional ByRef RespError As String = "") As Boolean
        Try
            ' Resumes normal flow after the last object handled and stores where it stopped, which
            ' is the index the next page continues from. Example: a break at object 7 stores 7, so
            ' the next page starts at 8.
            UltimoObjetoImpreso = ImprimirObjetos(e, UltimoObjetoImpreso + 1, NObjetos, "N", RespHaySalto, RespError)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Ordena la impresión de los objetos.
    ''' </summary>
    ''' <param name="Sender"></param>
    ''' <param name="e"></param>
    Private Sub Pd_ImprimirPagina(ByVal Sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Draws one page: first-page objects only on the first call of a run, then every-page
        ' objects, then normal flow after a cursor reset. PrintPage calls it for printer and
        ' preview, and IniciaImpresion calls it directly for the other devices.
        Try
            PaginaActual += 1
            If BarraInfo IsNot Nothing Then
                BarraInfo.Tag = PaginaActual
                BarraInfo.Value = UltimoObjetoImpreso
            End If
            Select Case mvarDispositivo
                ' Printer pages arrive with their own Graphics, so the helper is repointed and
                ' switched to millimetres on each page.
                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia
                    e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter
                    Dib.Superficie = e.Graphics
                    ' PageBounds is in hundredths of an inch, so dividing by 100 hands inches to
                    ' the conversion. The result, less 15, is compared with millimetre Y values as
                    ' the bottom limit. A page 1100 hundredths high hands over 11.
                    mvarYmm_Maxima = EVROLIN.Dibujo.Convertir.Pulgada_a_mm(e.PageBounds.Height / 100) - 15
                Case TiposDispositivos.SelraTra
            End Select
            If EstadoImpresion = EstadoActual.Iniciando Then
                ImprimirObjetosPrimeraPagina(e)
                EstadoImpresion = EstadoActual.EnProceso
            End If
            ' Every-page objects run on each page before the cursor reset, so any of them that use
            ' -1 coordinates take the cursor left by the previous pass.
            ImprimirObjetosTodasLasPagina(e)
            ' Normal flow always starts each page at X 0 and at Ymm_Minima.
            XmmActual_Texto = 0
            YmmActual_Texto = mvarYmm_Minima
            Dim RespHaySalto As Boolean
            ImprimirObjetosNormales(e, RespHaySalto)
            ' No break during normal flow means the queue is exhausted. Only then are last-page
            ' objects drawn and the state set to Finalizando, which is what ends the SelraTra
            ' loop.
            If Not RespHaySalto Then
                ImprimirObjetosUltimaPagina(e)
                EstadoImpresion = EstadoActual.Finalizando
                Select Case mvarDispositivo
                    Case TiposDispositivos.VistaPrevia
                        ' The preview can run the same PrintDocument again, for instance when
                        ' printing from the dialog, so the run state is put back to the start for
                        ' that next run.
                        EstadoImpresion = EstadoActual.Iniciando
                        PaginaActual = mvarNumeroPaginaInicial - 1
                        UltimoObjetoImpreso = 0
                    Case Else

                End Select
            End If
        Catch ex As Exception
            mvarError = ex.ToString
            ' Forcing Finalizando after a failure keeps the SelraTra loop from calling this page
            ' routine forever.
            EstadoImpresion = EstadoActual.Finalizando
        End Try
    End Sub

    ''' <summary>
    ''' The P, T and U passes each scan the whole queue from 1 to NObjetos. ImprimirObjetos skips
    ''' objects carrying another tag, and the index it returns is not used by these passes.
    ''' </summary>
    Private Function ImprimirObjetosPrimeraPagina(e As System.Drawing.Printing.PrintPageEventArgs, Optional ByRef RespError As String = "") As Boolean
        Try
            ImprimirObjetos(e, 1, NObjetos, "P")
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function

    Private Function ImprimirObjetosTodasLasPagina(e As System.Drawing.Printing.PrintPageEventArgs, Optional ByRef RespError As String = "") As Boolean
        Try
            ImprimirObjetos(e, 1, NObjetos, "T")
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function
    ''' <summary>
    ''' Called only when normal flow ended without a break, so U objects land on the final page
    ''' after the last flow object.
    ''' </summary>
    Private Function ImprimirObjetosUltimaPagina(e As System.Drawing.Printing.PrintPageEventArgs, Optional ByRef RespError As String = "") As Boolean
        Try
            ImprimirObjetos(e, 1, NObjetos, "U")
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Salto de página. Activa PrintPage.HasMorePages y resetea las coordenadas
    ''' de texto(Y) para que empieze a imprimir en la parte superior.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns></returns>
    Private Function SaltaPagina(e As System.Drawing.Printing.PrintPageEventArgs, Optional ByRef RespError As String = "") As Boolean
        ' For SelraTra the page break is a <PAGE> marker in the editor text. Surface and image
        ' devices have a single page, so nothing happens for them.
        Try
            Select Case mvarDispositivo
                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia
                    e.HasMorePages = True
                    YmmActual_Texto = mvarYmm_Minima
                Case TiposDispositivos.SelraTra
                    SelraTra.AgregarTexto("<PAGE>")
                    YmmActual_Texto = mvarYmm_Minima
                Case Else

            End Select
            Return True
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function
    ''' <summary>
    ''' Imprime.
    ''' </summary>
    ''' <param name="e">Objeto de evento PrintPage.</param>
    ''' <param name="Desde">Objeto que empieza a imprimir. Siempre empezaremos en el 1.</param>
    ''' <param name="Hasta">Objeto en el que finalizar laimpresión. Pasaremos siempre el número total de objetos a imprimir</param>
    ''' <param name="Ubicacion">En la ubicación P-> Imprime en la primera página. N-> Normal. U->última página. T-> Imprime en todas las páginas</param>
    ''' <param name="RespHaySalto"></param>
    ''' <param name="RespError"></param>
    ''' <returns>Devuelve el número de objetos impreso. Si se cierra la página etc, devuelve el objeto actual a imprimir, para que pueda dar
    ''' continuidad en la página siguiente.</returns>
    Private Function ImprimirObjetos(e As System.Drawing.Printing.PrintPageEventArgs, Desde As Integer, Hasta As Integer, Ubicacion As String, Optional ByRef RespHaySalto As Boolean = False, Optional ByRef RespError As String = "") As Integer
        ' Lines of room checked after each normal object: 1 after text and 2 after a line-break
        ' object. Other types leave the previous value in place, and it starts at 0.
        Dim QueImprimido As Integer
        ' Set by an S object and checked after the Select, so the break happens once that object
        ' counts as handled.
        Dim HaySalto As Boolean
        Try
            For n = Desde To Hasta
                Dim Elem As ObjetoImpresion = Objetos(n)
                ' In the normal pass the cursor is pulled down to Ymm_Minima before every object,
                ' so flow never starts above the top margin.
                If Ubicacion = "N" Then
                    If YmmActual_Texto < mvarYmm_Minima Then
                        YmmActual_Texto = mvarYmm_Minima
                    End If
                End If
                If Elem.Ubicacion = Ubicacion Then
                    Select Case Elem.Tipo
                        Case "T", "TEXTO"
                            Dim Txt As String = Elem.Texto
                            ' {NP} is replaced only in every-page objects, whereas {PAGINA} is
                            ' replaced in ImprimirTexto during any pass.
                            If Ubicacion = "T" Then
                                If InStr(Txt, "{NP}") > 0 Then Txt = Txt.Replace("{NP}", Format(PaginaActual, ""))
                            End If
                            ImprimirTexto(Txt, Elem.X1_mm, Elem.Y1_mm, Elem.Fuente, Elem.Alineacion, Elem.Brocha)
                            QueImprimido = 1
                        Case "L", "LINEA"
                            Select Case mvarDispositivo
                                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia
                                    Dib.Linea(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Pluma, "")
                                Case TiposDispositivos.SuperficieDibujo
                                    Dib.Linea(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Pluma, "")
                                Case TiposDispositivos.Imagen
                                    Dib.Linea(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Pluma, "")
                                Case Else
                                    'No se admite
                            End Select
                        Case "M", "MARCO", "R", "RECTANGULO"
                            Select Case mvarDispositivo
                                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia
                                    Dib.Rectangulo(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Pluma, False, Nothing)
                                Case TiposDispositivos.SuperficieDibujo
                                    Dib.Rectangulo(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Pluma, False, Nothing)
                                Case TiposDispositivos.Imagen
                                    Dib.Rectangulo(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Pluma, False, Nothing)
                                Case Else
                                    'No se admite
                            End Select
                        Case "RM", "RR", "RELLENO_RECTANGULO", "RELLENO_MARCO"
                            Select Case mvarDispositivo
                                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia
                                    Dib.RellenaRectanguloR(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Brocha)
                                Case TiposDispositivos.SuperficieDibujo
                                    Dib.RellenaRectanguloR(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Brocha)
                                Case TiposDispositivos.Imagen
                                    Dib.RellenaRectanguloR(Elem.X1_mm, Elem.Y1_mm, Elem.X2_mm, Elem.Y2_mm, Elem.Brocha)
                                Case Else
                                    'No se admite
                            End Select
                        Case "SL", "SALTOLINEA"
                            ' Each line is an empty text call, so on Graphics devices the cursor
                            ' moves down by whatever height the helper reports for one empty line.
                            ' SelraTra gets an empty editor line instead.
                            For nLinea = 1 To Elem.Lineas
                                Select Case mvarDispositivo
                                    Case TiposDispositivos.SelraTra
                                        SelraTra.AgregarLinea("", Nothing)
                                    Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia, TiposDispositivos.SuperficieDibujo, TiposDispositivos.Imagen
                                        ImprimirTexto("", Elem.X1_mm, Elem.Y1_mm, Elem.Fuente, Elem.Alineacion, Elem.Brocha)
                                End Select
                            Next
                            QueImprimido = 2
                        ' An S object outside normal flow does nothing.
                        Case "S", "SALTO"
                            If Ubicacion = "N" Then
                                HaySalto = True
                            Else

                            End If
                        ' Checks whether Lineas more lines fit below the cursor. Parrafo queues
                        ' one with its line count plus one, so that a paragraph is not split
                        ' across pages.
                        Case "CS", "COMPROBARSALTO"
                            If Ubicacion = "N" Then
                                'Asi podia entrar jutno al dimensionamiento del objeto
                                If HayQueSaltarPagina(Elem.Lineas) Then
                                    ' The optional Texto is drawn before the break, on the page
                                    ' being closed.
                                    If Elem.Texto <> "" Then
                                        ImprimirTexto(Elem.Texto, Elem.X1_mm, Elem.Y1_mm, Elem.Fuente, Elem.Alineacion, Elem.Brocha)
                                    End If
                                    SaltaPagina(e)
                                    RespHaySalto = True
                                    ' Returns n itself, so the next page resumes after this check
                                    ' rather than repeating it. Example: a CS at index 12 that
                                    ' triggers returns 12, and the next page starts at 13.
                                    Return n
                                End If
                            Else

                            End If
                        Case "I", "IMAGEN"
                            Dim X_mm As Single = Elem.X1_mm
                            Dim Y_mm As Single = Elem.Y1_mm
                            ' -1 means the current text cursor is used, so images in normal flow
                            ' follow the text above them.
                            If X_mm = -1 Then X_mm = XmmActual_Texto
                            If Y_mm = -1 Then Y_mm = YmmActual_Texto
                            Select Case mvarDispositivo
                                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia, TiposDispositivos.SuperficieDibujo, TiposDispositivos.Imagen
                                    If Elem.Imagen Is Nothing Then
                                        Dib.Imagen(X_mm, Y_mm, Elem.Texto)
                                    Else
                                        EVROLIN.Dibujo.DibujaImagen(Dib.Superficie, X_mm, Y_mm, Elem.Imagen)
                                    End If
                                Case TiposDispositivos.SelraTra
                                    ' The editor receives the image with the current page number
                                    ' and a Point made from the millimetre values rounded to whole
                                    ' numbers.
                                    Dim Pto As New Point(X_mm, Y_mm)
                                    Dim Imagen As Bitmap
                                    If Elem.Imagen Is Nothing Then
                                        ' Without a bitmap, Texto is the image file path, and the
                                        ' file is loaded here each time the object is handled.
                                        Dim ImagenP As Image = Image.FromFile(Elem.Texto)
                                        Imagen = New Bitmap(ImagenP)
                                    Else
                                        Imagen = Elem.Imagen
                                    End If
                                    SelraTra.AgregarImagen(Imagen, PaginaActual, Pto)
                                Case Else
                            End Select
                            ' Y2_mm is added to the text cursor after an image, so the value the
                            ' caller stores there sets how far the following flow moves down.
                            YmmActual_Texto += Elem.Y2_mm
                        Case "C", "CIRCULO"
                            Select Case mvarDispositivo
                                ' Circles have no SelraTra form and are skipped for that device.
                                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia, TiposDispositivos.SuperficieDibujo, TiposDispositivos.Imagen
                                    Dib.Circulo(Elem.X1_mm, Elem.Y1_mm, Elem.Radio_mm, Elem.Pluma, False, Nothing)
                                Case Else
                            End Select
                        ' An unknown Tipo shows a message box on every pass that reaches the
                        ' object, and the object still counts as handled.
                        Case Else
                            MsgBox("Tipo de objeto incorrecto:" & Elem.Tipo)
                    End Select
                    ' The result is the index of the last object whose tag matched, or 0 if none
                    ' did; for the normal pass this becomes UltimoObjetoImpreso.
                    ImprimirObjetos = n
                    If Ubicacion = "N" Then
                        ' The page is full when QueImprimido more lines would reach Ymm_Maxima, or
                        ' when an S object was just met. Either way the function stops and reports
                        ' a break.
                        If HayQueSaltarPagina(QueImprimido) Or HaySalto Then
                            SaltaPagina(e)
                            RespHaySalto = True
                            Exit Function
                        End If
                    End If
                End If
                Elem = Nothing
            Next
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="Ubicacion_P_U_T_N">P si es primera página. N Normal.</param>
    ''' <param name="Tipo_Texto_Linea_Marco_Imagen_Salto_ComprobarSalto_SaltoLinea"></param>
    ''' <param name="Texto">Texto a imprimir en el punto especificado
    ''' o if Tipo="IMAGEN" archivo de imagen a cargar.</param>
    ''' <param name="X1_mm"></param>
    ''' <param name="Y1_mm"></param>
    ''' <param name="X2_mm"></param>
    ''' <param name="Y2_mm"></param>
    ''' <param name="Fuente">Si se quiere imprimir con alguna fuente especial.</param>
    ''' <param name="Alineacion_012">0-A la izquierda, 1 A la derecha, 2-Centrado.</param>
    ''' <param name="Lineas"></param>
    ''' <param name="Pluma"></param>
    ''' <param name="Radio_mm"></param>
    ''' <param name="Brocha">Brocha con la que pintar el texto. Desde aquí puedo cambiar el color del texto.</param>
    ''' <param name="Imagen">Imagen a imprimir.</param>
    ''' <returns></returns>
    Public Function NuevoObjeto(Ubicacion_P_U_T_N As String, Tipo_Texto_Linea_Marco_Imagen_Salto_ComprobarSalto_SaltoLinea As String, Optional Texto As String = "", Optional X1_mm As Single = -1, Optional Y1_mm As Single = -1, Optional X2_mm As Single = -1, Optional Y2_mm As Single = -1, Optional Fuente As Font = Nothing, Optional Alineacion_012 As Integer = 0, Optional Lineas As Integer = 0, Optional ByVal Pluma As Pen = Nothing, Optional ByVal Radio_mm As Single = 0, Optional ByVal Brocha As Brush = Nothing, Optional ByVal Imagen As Bitmap = Nothing) As Boolean
        ' Appends one object to the queue and returns True; on error it shows a message box and
        ' returns False.
        Try
            NObjetos += 1
            If Objetos Is Nothing Then
                ReDim Objetos(100)
            Else
                ' The array grows in steps of 100. Example: the 101st object exceeds the upper
                ' bound of 100, so the array is resized to an upper bound of 201 and keeps its
                ' contents.
                If NObjetos > Objetos.GetUpperBound(0) Then
                    ReDim Preserve Objetos(NObjetos + 100)
                End If
            End If
            ' Ubicacion and Tipo are upper-cased here, so callers may pass "n" or "texto" and
            ' still match the comparisons made while printing.
            Objetos(NObjetos) = New ObjetoImpresion(Ubicacion_P_U_T_N.ToUpper)
            With Objetos(NObjetos)
                .Tipo = Tipo_Texto_Linea_Marco_Imagen_Salto_ComprobarSalto_SaltoLinea.ToUpper
                .Texto = Texto
                .X1_mm = X1_mm
                .Y1_mm = Y1_mm
                .X2_mm = X2_mm
                .Y2_mm = Y2_mm
                ' Only lines and rectangles move the relative start point, and its new value is
                ' their second corner.
                Select Case .Tipo
                    Case "L", "LINEA", "M", "MARCO", "R", "RECTANGULO"
                        Ultima_X = X2_mm
                        Ultima_Y = Y2_mm
                    Case Else

                End Select

                .Fuente = Fuente
                .Alineacion = Alineacion_012
                .Lineas = Lineas
                ' Pen and brush stay Nothing when they are not given.
                If Pluma IsNot Nothing Then

                    .Pluma = Pluma
                End If
                .Radio_mm = Radio_mm
                If Brocha IsNot Nothing Then
                    .Brocha = Brocha
                End If
                .Imagen = Imagen
            End With
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="TI"></param>
    ''' <param name="T_Parra"></param>
    ''' <param name="TD1"></param>
    ''' <param name="TD2"></param>
    ''' <param name="D1"></param>
    ''' <param name="D2"></param>
    ''' <param name="D3"></param>
    ''' <param name="D4"></param>
    ''' <param name="Fuente">Pasaremos nothing.</param>
    ''' <remarks></remarks>
    Public Sub Parrafo(ByRef TI As String, ByRef T_Parra As String, ByRef TD1 As String, ByRef TD2 As String, ByVal D1 As Integer, ByRef D2 As Integer, ByRef D3 As Integer, ByRef D4 As Integer, Optional ByVal Fuente As Font = Nothing)
        'Los bordes D1,D2,D3 y D4 se han pensado para imprimir.
        'Al haber sido programados en origen, cuando iban en pulgadas
        'era justo al tamaño. En mm son mayores.

        If mvarDispositivo = TiposDispositivos.SelraTra Then
            ' For SelraTra the left margin D1 is reduced by 10 when it is at least 10, so it never
            ' goes negative.
            If D1 >= 10 Then D1 = D1 - 10
        End If

        Dim TParraP As String
        Dim TDatosLinea As String
        Dim Sangria As Integer

        Dim NLineas As Integer
        ' The paragraph text is converted with width D3. NLineas comes back from that call and
        ' sizes the page check that is queued next.
        TParraP = EVROLIN.Datos.ConvertirTextoEnParrafo(T_Parra, D3, NLineas)

        ' Queued ahead of the paragraph's own text objects, so the room check runs first and any
        ' page break falls before the paragraph, not inside it.
        NuevoObjeto("N", "CS", "", Lineas:=NLineas + 1)

        TDatosLinea = EVROLIN.Datos.VCad(TParraP, vbLf)
        ' The first row is D1 spaces, followed by TI in a D2 column, the first paragraph piece in
        ' a D3 column and TD1 in a D4 column.
        TDatosLinea = Microsoft.VisualBasic.Space(D1) & TI.STR_PonEspacios(D2, False, False) & TDatosLinea.STR_PonEspacios(D3, False, False) & TD1.STR_PonEspacios(D4, True, False)
        Dim C1 As String
        Dim C2 As String
        ' Later rows are indented by D1 + D2 spaces so that they line up under the first paragraph
        ' piece. Example: D1 = 5 and D2 = 10 give 15 spaces before each following row.
        Sangria = D1 + D2
        TParraP = TParraP.Replace(vbLf, "~ST~")
        TParraP = TParraP.Replace("~ST~", vbLf & Space(Sangria))
        TParraP = Space(Sangria) & TParraP
        ' TD2 is attached after the paragraph's last row. The loop walks Linea through VCad until
        ' no line feed remains, so Len(Linea) is the width of that last row.
        If TD2 <> "" Then
            Dim Linea As String
            If Trim(TParraP) = "" Then
                Linea = TDatosLinea
            Else
                Linea = TParraP
            End If
            Do While Trim(Linea) <> ""
                If InStr(Linea, vbLf) <> 0 Then
                    C1 = EVROLIN.Datos.VCad(Linea, vbLf)
                Else
                    Exit Do
                End If
            Loop
            ' Example: D3 = 40, D4 = 10 and a last row 25 characters long give TD2 a width of 25.
            TD2 = TD2.STR_PonEspacios(D3 + D4 - Len(Linea), True, False)
            TParraP += TD2
        End If
        ' Rows are queued as separate normal-flow text objects with no coordinates, so each one
        ' prints at the cursor and moves it down.
        If Trim(TDatosLinea) <> "" Then
            NuevoObjeto("N", "T", TDatosLinea, Fuente:=Fuente)
        End If
        If Trim(TParraP) <> "" Then
            Dim C As String
            C = TParraP
            ' The loop ends only when VCad has emptied C, and each call yields one row to queue.
            Do While C <> ""
                C2 = EVROLIN.Datos.VCad(C, vbLf)
                NuevoObjeto("N", "T", C2, Fuente:=Fuente)
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Text at the current cursor: X and Y stay -1 and are resolved at print time.
    ''' </summary>
    Public Function DibujaTexto(ByVal Ubicacion_P_U_T_N As String, Texto As String, Optional Fuente As Font = Nothing, Optional Alineacion_012 As Integer = 0, Optional ByVal Brocha As Brush = Nothing, Optional Lineas As Integer = 0) As Boolean
        Return NuevoObjeto(Ubicacion_P_U_T_N, "T", Texto, Fuente:=Fuente, Alineacion_012:=Alineacion_012, Brocha:=Brocha, Lineas:=Lineas)
    End Function

    ''' <summary>
    ''' Text at a fixed position. Passing -2 as Y prints on the cursor's line without moving it
    ''' down.
    ''' </summary>
    Public Function DibujaTexto(ByVal Ubicacion_P_U_T_N As String, Texto As String, X1_mm As Single, Y1_mm As Single, Optional Fuente As Font = Nothing, Optional Alineacion_012 As Integer = 0, Optional Brocha As Brush = Nothing, Optional Lineas As Integer = 0) As Boolean
        Return NuevoObjeto(Ubicacion_P_U_T_N, "T", Texto, X1_mm, Y1_mm, Fuente:=Fuente, Alineacion_012:=Alineacion_012, Brocha:=Brocha, Lineas:=Lineas)
    End Function

    Public Function DibujaTexto(ByVal Ubicacion_P_U_T_N As String, Texto As String, X1_mm As Double, Y1_mm As Double, Optional Fuente As Font = Nothing, Optional Alineacion_012 As Integer = 0, Optional Brocha As Brush = Nothing, Optional Lineas As Integer = 0) As Boolean
        Return DibujaTexto(Ubicacion_P_U_T_N, Texto, CSng(X1_mm), CSng(Y1_mm), Fuente, Alineacion_012, Brocha, Lineas)
    End Function


    ''' <summary>
    ''' Lineas empty rows in a single object. During printing, the page check after it asks for two
    ''' lines of room.
    ''' </summary>
    Public Function ImprimeSaltoLinea(ByVal Ubicacion_P_U_T_N As String, Optional Lineas As Integer = 1, Optional Fuente As Font = Nothing) As Boolean
        Return NuevoObjeto(Ubicacion_P_U_T_N, "SL", Fuente:=Fuente, Lineas:=Lineas)
    End Function

    ''' <summary>
    ''' The page break takes effect only in normal flow; under another tag the object is ignored.
    ''' </summary>
    Public Function ImprimeSaltoPagina(ByVal Ubicacion_P_U_T_N As String) As Boolean
        Return NuevoObjeto(Ubicacion_P_U_T_N, "S")
    End Function


    ''' <summary>
    ''' Rectángulo relleno (rectangulo cerrado W4N con Tipo=2)
    ''' </summary>
    ''' <remarks></remarks>
    ''' <param name="X1_mm">X del límite izquierdo del rectángulo</param>
    ''' <param name="Y1_mm"></param>
    ''' <param name="Y2_mm">Altura</param>
    ''' <param name="X2_mm">Ancho</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DibujaRellenoRectanguloR(ByVal Ubicacion_P_U_T_N As String, X1_mm As Single, Y1_mm As Single, X2_mm As Single, Y2_mm As Single, Optional Brocha As Brush = Nothing) As Boolean
        ' X2 and Y2 are passed unchanged to the helper's RellenaRectanguloR when printing, and the
        ' fill uses Brocha.
        Try
            Return NuevoObjeto(Ubicacion_P_U_T_N, "RELLENO_RECTANGULO", Texto:="", X1_mm:=X1_mm, Y1_mm:=Y1_mm, X2_mm:=X2_mm, Y2_mm:=Y2_mm, Brocha:=Brocha)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Relative form: X2 and Y2 are a width and a height. Example: (10, 20, 30, 5) becomes the
    ''' corners (10, 20) and (40, 25).
    ''' </summary>
    Public Function DibujaRectanguloR(ByVal Ubicacion_P_U_T_N As String, X1_mm As Double, Y1_mm As Double, X2_mm As Double, Y2_mm As Double, Optional ColorMarco As Integer = 0, Optional Grosor As Integer = 1) As Boolean
        Return DibujaRectangulo(Ubicacion_P_U_T_N, CSng(X1_mm), CSng(Y1_mm), CSng(X1_mm + X2_mm), CSng(Y1_mm + Y2_mm), ColorMarco, Grosor)
    End Function

    Public Function DibujaRectanguloR(ByVal Ubicacion_P_U_T_N As String, X1_mm As Single, Y1_mm As Single, X2_mm As Single, Y2_mm As Single, Optional ColorMarco As Integer = 0, Optional Grosor As Integer = 1) As Boolean
        Return DibujaRectangulo(Ubicacion_P_U_T_N, X1_mm, Y1_mm, X1_mm + X2_mm, Y1_mm + Y2_mm, ColorMarco, Grosor)
    End Function

    Public Function DibujaRectangulo(ByVal Ubicacion_P_U_T_N As String, X1_mm As Double, Y1_mm As Double, X2_mm As Double, Y2_mm As Double, Optional ColorMarco As Integer = 0, Optional Grosor As Integer = 1) As Boolean
        Return DibujaRectangulo(Ubicacion_P_U_T_N, CSng(X1_mm), CSng(Y1_mm), CSng(X2_mm), CSng(Y2_mm), ColorMarco, Grosor)
    End Function

    ''' <summary>
    ''' Corners are swapped where needed so that X1 ≤ X2 and Y1 ≤ Y2 before queuing. Example: (50,
    ''' 30, 10, 5) is stored as (10, 5, 50, 30).
    ''' </summary>
    Public Function DibujaRectangulo(ByVal Ubicacion_P_U_T_N As String, X1_mm As Single, Y1_mm As Single, X2_mm As Single, Y2_mm As Single, Optional ColorMarco As Integer = 0, Optional Grosor As Integer = 1) As Boolean
        Dim A As Single
        If X1_mm > X2_mm Then
            A = X2_mm
            X2_mm = X1_mm
            X1_mm = A
        End If
        If Y1_mm > Y2_mm Then
            A = Y2_mm
            Y2_mm = Y1_mm
            Y1_mm = A
        End If
        ' ColorMarco travels in Lineas. Like a line, the stored rectangle becomes the start point
        ' for later relative lines.
        Return NuevoObjeto(Ubicacion_P_U_T_N, "M", "", X1_mm, Y1_mm, X2_mm, Y2_mm, Lineas:=ColorMarco)
    End Function


    ''' <summary>
    ''' Círculo.
    ''' </summary>
    ''' <remarks></remarks>
    ''' <param name="X1_mm">X del centro</param>
    ''' <param name="Y1_mm">Y2 del centro</param>
    ''' <param name="Radio_mm">Radio</param>
    ''' <param name="Grosor">Grosor de pluma</param>
    ''' <remarks></remarks>
    Public Function DibujaCirculo(ByVal Ubicacion_P_U_T_N As String, X1_mm As Single, Y1_mm As Single, Radio_mm As Single, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        ' The circle is stored by centre and radius and is drawn only on Graphics devices.
        Return NuevoObjeto(Ubicacion_P_U_T_N, "C", X1_mm:=X1_mm, Y1_mm:=Y1_mm, Radio_mm:=Radio_mm, Pluma:=Pluma)
    End Function

    Public Function DibujaCirculo(ByVal Ubicacion_P_U_T_N As String, X1_mm As Double, Y1_mm As Double, Radio_mm As Double, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        Return DibujaCirculo(Ubicacion_P_U_T_N, CSng(X1_mm), CSng(Y1_mm), CSng(Radio_mm), Pluma, Grosor)
    End Function

    ''' <summary>
    ''' Línea con relativo. Se pasa el P1 = Xmm_actual,Ymm_actual;
    ''' </summary>
    ''' <remarks></remarks>
    ''' <param name="X2_mm">X del punto final.</param>
    ''' <param name="Y2_mm">Y del punto final.</param>
    ''' <param name="Grosor">Pluma</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DibujaLineaR(ByVal Ubicacion_P_U_T_N As String, X2_mm As Double, Y2_mm As Double, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        ' Offsets are added to the last end point. Example: with the last end at (10, 10), offsets
        ' (5, 0) queue a line to (15, 10), which then becomes the start for the next call, so
        ' calls chain.
        Return DibujaLinea(Ubicacion_P_U_T_N, Ultima_X, Ultima_Y, CSng(Ultima_X + X2_mm), CSng(Ultima_Y + Y2_mm), Pluma, Grosor)
    End Function
    Public Function DibujaLineaR(ByVal Ubicacion_P_U_T_N As String, X2_mm As Single, Y2_mm As Single, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        Return DibujaLinea(Ubicacion_P_U_T_N, Ultima_X, Ultima_Y, Ultima_X + X2_mm, Ultima_Y + Y2_mm, Pluma, Grosor)
    End Function

    ''' <summary>
    ''' Four-value relative form: X2 and Y2 are offsets from X1 and Y1 rather than from the last end
    ''' point.
    ''' </summary>
    Public Function DibujaLineaR(ByVal Ubicacion_P_U_T_N As String, X1_mm As Double, Y1_mm As Double, X2_mm As Double, Y2_mm As Double, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        Return DibujaLinea(Ubicacion_P_U_T_N, CSng(X1_mm), CSng(Y1_mm), CSng(X1_mm + X2_mm), CSng(Y1_mm + Y2_mm), Pluma, Grosor)
    End Function

    Public Function DibujaLineaR(ByVal Ubicacion_P_U_T_N As String, X1_mm As Single, Y1_mm As Single, X2_mm As Single, Y2_mm As Single, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        Return DibujaLinea(Ubicacion_P_U_T_N, X1_mm, Y1_mm, X1_mm + X2_mm, Y1_mm + Y2_mm, Pluma, Grosor)
    End Function

    ''' <summary>
    ''' Two-value absolute form: the line runs from the last end point to (X2, Y2).
    ''' </summary>
    Public Function DibujaLinea(ByVal Ubicacion_P_U_T_N As String, X2_mm As Double, Y2_mm As Double, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        Return DibujaLinea(Ubicacion_P_U_T_N, Ultima_X, Ultima_Y, X2_mm, Y2_mm, Pluma, Grosor)
    End Function
    Public Function DibujaLinea(ByVal Ubicacion_P_U_T_N As String, X2_mm As Single, Y2_mm As Single, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        Return DibujaLinea(Ubicacion_P_U_T_N, Ultima_X, Ultima_Y, X2_mm, Y2_mm, Pluma, Grosor)
    End Function
    Public Function DibujaLinea(ByVal Ubicacion_P_U_T_N As String, X1_mm As Double, Y1_mm As Double, X2_mm As Double, Y2_mm As Double, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        Return DibujaLinea(Ubicacion_P_U_T_N, CSng(X1_mm), CSng(Y1_mm), CSng(X2_mm), CSng(Y2_mm), Pluma, Grosor)
    End Function


    ''' <summary>
    ''' Every line overload ends here, storing both points and the pen.
    ''' </summary>
    Public Function DibujaLinea(ByVal Ubicacion_P_U_T_N As String, X1_mm As Single, Y1_mm As Single, X2_mm As Single, Y2_mm As Single, Optional ByVal Pluma As Pen = Nothing, Optional Grosor As Integer = 1) As Boolean
        Return NuevoObjeto(Ubicacion_P_U_T_N, "L", "", X1_mm, Y1_mm, X2_mm, Y2_mm, Pluma:=Pluma)
    End Function

    ''' <summary>
    ''' Imprimir una imagen
    ''' </summary>
    ''' <param name="Ubicacion_P_U_T_N"></param>
    ''' <param name="RutaArchivo"></param>
    ''' <param name="X1_mm"></param>
    ''' <param name="Y1_mm"></param>
    ''' <returns></returns>
    Public Function DibujaImagen(ByVal Ubicacion_P_U_T_N As String, Optional RutaArchivo As String = "", Optional X1_mm As Single = -1, Optional Y1_mm As Single = -1) As Boolean
        ' The path is kept in Texto and the file is read only when printing; -1 coordinates place
        ' the image at the text cursor.
        Return NuevoObjeto(Ubicacion_P_U_T_N, "I", RutaArchivo, X1_mm, Y1_mm)
    End Function

    ''' <summary>
    ''' A bitmap given here is drawn instead of a file being read. It is kept by reference, so it
    ''' must stay undisposed until printing finishes.
    ''' </summary>
    Public Function DibujaImagen(ByVal Ubicacion_P_U_T_N As String, Imagen As Bitmap, Optional X1_mm As Single = -1, Optional Y1_mm As Single = -1) As Boolean
        Return NuevoObjeto(Ubicacion_P_U_T_N, "I", "", X1_mm, Y1_mm, Imagen:=Imagen)
    End Function

    ''' <summary>
    ''' Returns UltimaFuente or, when that is Nothing, a new Courier New 10 font on each call; on
    ''' failure it returns Nothing.
    ''' </summary>
    Private Function AsignaFuente(Optional ByRef RespError As String = "") As Font
        Try
            If UltimaFuente Is Nothing Then
                Return New Font("Courier New", 10, FontStyle.Regular)
            Else
                Return UltimaFuente
            End If
        Catch ex As Exception
            RespError = ex.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Obtiene el incremento posible debido a las lineas añadidas.
    ''' </summary>
    ''' <param name="NumeroLineas"></param>
    ''' <param name="Fuente"></param>
    ''' <param name="RespError"></param>
    ''' <returns></returns>
    Public Function DimeIncrementoYmm(NumeroLineas As Integer, Optional Fuente As Font = Nothing, Optional ByRef RespError As String = "") As Single
        ' Height of NumeroLineas lines in the given font. Without a surface it counts 0.45 per
        ' line, so 3 lines give 1.35. With a surface it uses Font.GetHeight, which measures in the
        ' surface's unit, millimetres for the devices set up here.
        Try
            If Fuente Is Nothing Then Fuente = AsignaFuente(RespError)
            If Dib.Superficie Is Nothing Then
                Return CSng(NumeroLineas * 0.45)
            Else
                Return NumeroLineas * Fuente.GetHeight(Dib.Superficie)
            End If
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function


    ''' <summary>
    ''' Moves the Y cursor down by the height of the given number of lines.
    ''' </summary>
    Private Function AvanzarYmmTexto(NumeroLineas As Integer, Optional Fuente As Font = Nothing, Optional ByRef RespError As String = "") As Boolean
        Try
            Dim Inc As Single = DimeIncrementoYmm(NumeroLineas, Fuente, RespError)
            YmmActual_Texto += Inc
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' True when the cursor plus the given number of lines would reach or pass Ymm_Maxima. On error
    ''' it returns False, so printing goes on without a break.
    ''' </summary>
    Private Function HayQueSaltarPagina(NumeroLineasAdicionales As Integer, Optional ByRef RespError As String = "") As Boolean
        Try
            ' With no bottom known yet, the limit falls back to the printer settings. If none were
            ' chosen, the failure leaves the result False.
            If mvarYmm_Maxima = 0 Then
                mvarYmm_Maxima = EVROLIN.Dibujo.Convertir.Pulgada_a_mm(mvarImpresora.DefaultPageSettings.PaperSize.Height) / 100 - 15
            End If
            Dim PosFinal As Single = YmmActual_Texto + DimeIncrementoYmm(NumeroLineasAdicionales, UltimaFuente, RespError)
            If PosFinal >= mvarYmm_Maxima Then
                Return True
            End If
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function


    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="Texto"></param>
    ''' <param name="Xmm">Si pasamos -1, se cogerá la última coordenada X asignada.</param>
    ''' <param name="Ymm">Si se pasa -1, se cogerá la última coordenada. Si es -2, pasará a la misma línea.</param>
    ''' <param name="Fuente"></param>
    ''' <param name="Alineacion">0-A la izquierda, 1 A la derecha, 2-Centrado.</param>
    ''' <returns></returns>
    Private Function ImprimirTexto(Texto As String, Xmm As Single, Ymm As Single, Fuente As Font, Alineacion As Integer, Brocha As Brush) As Boolean
        ' Draws one text at a resolved position and updates the cursor. It returns True, or False
        ' if any step fails.
        Dim AncTxt As Single
        Try
            Dim Actualizar_Y As Boolean = False
            If Xmm = -1 Then Xmm = XmmActual_Texto
            If Ymm = -1 Then
                Ymm = YmmActual_Texto
            Else
                ' With -2 the text is drawn on the cursor's line and the cursor stays there, so
                ' the next text continues on the same line.
                If Ymm = -2 Then
                    Ymm = YmmActual_Texto
                    Actualizar_Y = True
                End If
            End If
            ' {PAGINA} is replaced with the page number in every pass.
            If InStr(Texto, "{PAGINA}") > 0 Then Texto = Texto.Replace("{PAGINA}", PaginaActual)

            Select Case mvarDispositivo
                Case TiposDispositivos.Impresora, TiposDispositivos.VistaPrevia, TiposDispositivos.SuperficieDibujo, TiposDispositivos.Imagen
                    ' For right alignment the start X moves left by the full text width, and for
                    ' centring by half. Example: a 40 mm text at X 100 starts at 60 when
                    ' right-aligned and at 80 when centred, plus TabulacionTexto_mm.
                    Select Case Alineacion
                        Case 0
                            AncTxt = 0
                        Case 1
                            AncTxt = EVROLIN.Dibujo.Fuente.Longitud(Dib.Superficie, Fuente, Texto)
                        Case 2
                            AncTxt = EVROLIN.Dibujo.Fuente.Longitud(Dib.Superficie, Fuente, Texto) / 2
                    End Select
                    Dim IncAltura As Single = 0
                    Dib.Texto(Texto, Xmm + mvarTabulacionTexto_mm - AncTxt, Ymm, Brocha, Fuente, Nothing, IncAltura, "")
                    ' Otherwise the cursor moves below the text by the height the helper reports
                    ' in IncAltura.
                    If Actualizar_Y Then
                        YmmActual_Texto = Ymm
                    Else
                        YmmActual_Texto = Ymm + IncAltura
                    End If
                ' SelraTra receives the text as a new editor line. Position, font and alignment
                ' are not passed, and the Y cursor does not move.
                Case TiposDispositivos.SelraTra
                    SelraTra.AgregarLinea(Texto, Nothing)
            End Select
            ' The cursor X keeps the requested position, without the tab offset or the alignment
            ' shift.
            XmmActual_Texto = Xmm
            Return True
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Draws the stored bitmap at X_mm, Y_mm, read in the target surface's PageUnit; with no
    ''' target, the helper's surface is used. Returns True only when a bitmap exists and drawing
    ''' succeeds.
    ''' </summary>
    Public Function SD_ImagenRestaurar(Optional ByVal SuperficieDondeRestaurar As Graphics = Nothing, Optional ByVal AntesBorrarElFondo As Boolean = False, Optional X_mm As Single = 0, Optional Y_mm As Single = 0) As Boolean
        Try
            If mvarImagen IsNot Nothing Then
                If AntesBorrarElFondo Then
                    ' When asked, the same target is cleared to white first.
                    SuperficieBorrar(System.Drawing.Color.White, SuperficieDondeRestaurar)
                End If
                If SuperficieDondeRestaurar Is Nothing Then
                    Dib.Superficie.DrawImage(mvarImagen, X_mm, Y_mm)
                Else
                    SuperficieDondeRestaurar.DrawImage(mvarImagen, X_mm, Y_mm)
                End If
                Return True
            End If
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Clears the given surface, or the helper's surface when none is given; failures return False.
    ''' </summary>
    Public Function SuperficieBorrar(ColorFondo As Color, Optional ByRef SuperficieABorrar As Graphics = Nothing) As Boolean
        Try
            If SuperficieABorrar Is Nothing Then
                Dib.Superficie.Clear(ColorFondo)
            Else
                SuperficieABorrar.Clear(ColorFondo)
            End If
            Return True
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Saves the bitmap from IniciarImagen. Image.Save called with only a name does not choose the
    ''' format from the file extension. Returns False if there is no bitmap or saving fails.
    ''' </summary>
    Public Function SD_ImagenGuardar(NombreArchivo As String) As Boolean
        Try
            mvarImagen.Save(NombreArchivo)
            Return True
        Catch ex As Exception
        End Try
    End Function

End Class
