' Provides printer helpers and a tabular listing printer. The helpers set the Windows default
' printer, turn page-list text into page numbers, list installed printers, show the print and
' page-setup dialogs, and convert paper size to millimetres. The nested Lista class prints rows
' from a DataTable, ListView or DataGridView as fixed-width text. ImprimirListado reads the
' columns, widths, alignments and options from an FImprimirDT dialog, builds one CRLF-joined
' string and stores it with the title and flag fields. Pd_PrintPage then uses that string page by
' page, calling ImprimirMarco for the frame, titles and footer, so those fields must be set before
' Print or preview runs.
Imports TallaVik

Public Class Impresora
#Region "    Predeterminada"
    ''' <summary>
    ''' The ANSI entry point of winspool.drv takes the printer name exactly as it appears in
    ''' ListaImpresoras.
    ''' </summary>
    Public Declare Function SetDefaultPrinter Lib "winspool.drv" Alias "SetDefaultPrinterA" (ByVal pszPrinter As String) As Boolean

    ''' <summary>
    ''' Returns True whenever the API call itself raises no exception, because the Boolean the API
    ''' returns is not inspected.
    ''' </summary>
    Public Shared Function EstablecerPredeterminada(ByVal impresora As String) As Boolean
        Try
            SetDefaultPrinter(impresora)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "   Numeros Paginas __Array"
    Public Shared Function __ArrayNumerosPaginas(ByVal textoNumerosPaginas As String) As Integer()
        ' Semicolons and commas are treated as the same separator, so "2;4" and "2,4" give the
        ' same result.
        textoNumerosPaginas = textoNumerosPaginas.Replace(";", ",")
        Dim columnas() As String = textoNumerosPaginas.Split(",")
        If Not columnas Is Nothing Then
            Dim ListaNumerosPaginas(), NumeroPagina As Integer
            Dim cntNumeros As Integer = 0
            ' Starts with one slot per entry, and ranges grow it with ReDim Preserve; entries that
            ' are skipped leave their slots at zero, so "2,0,4" gives {2, 4, 0}.
            ReDim ListaNumerosPaginas(columnas.GetUpperBound(0))
            For i = 0 To columnas.GetUpperBound(0)
                If InStr(columnas(i), "-") > 0 Then
                    Dim NumeroPagina1 As String = columnas(i)
                    Dim NumeroPagina0 As String = EVROLIN.Datos.VCad(NumeroPagina1, "-")
                    ' A range entry is expanded only when both parts are numeric; otherwise it
                    ' adds nothing.
                    If IsNumeric(NumeroPagina0) And IsNumeric(NumeroPagina1) Then
                        For j = NumeroPagina0.A_Integer(False) To NumeroPagina1.A_Integer(False)
                            If ListaNumerosPaginas.GetUpperBound(0) < cntNumeros Then ReDim Preserve ListaNumerosPaginas(cntNumeros)
                            ListaNumerosPaginas(cntNumeros) = j
                            cntNumeros += 1
                        Next
                    End If
                Else
                    If IsNumeric(columnas(i)) Then
                        NumeroPagina = columnas(i).A_Integer(False)
                        ' Single page numbers of zero or below are dropped.
                        If NumeroPagina > 0 Then
                            If ListaNumerosPaginas.GetUpperBound(0) < cntNumeros Then ReDim Preserve ListaNumerosPaginas(cntNumeros)
                            ListaNumerosPaginas(cntNumeros) = NumeroPagina
                            cntNumeros += 1
                        End If
                    End If
                End If
            Next
            Return ListaNumerosPaginas
        Else
            Return Nothing
        End If
    End Function
#End Region

#Region "   ListaImpresoras"
    ''' <summary>Lista las impresoras disponibles en el sistema elegido</summary>
    ''' <returns>Nombre de las impresoras del sistema</returns>
    Public Shared Function ListaImpresoras() As String()
        ' Stays Nothing when no printers are installed, because the loop body never runs.
        Dim impresoras() As String = Nothing
        Dim Numero As Integer
        ' The array grows by one slot per installed printer, in the order InstalledPrinters
        ' reports them.
        For Numero = 0 To Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
            ReDim Preserve impresoras(Numero)
            impresoras(Numero) = Drawing.Printing.PrinterSettings.InstalledPrinters.Item(Numero)
        Next
        Return impresoras
    End Function

    ''' <summary>
    ''' Both overloads pass the same printer list to the shared combo filler, one for a ComboBox and
    ''' one for a ToolStripComboBox, with VaciarAntes passed through unchanged.
    ''' </summary>
    Public Shared Function RellenaCombo(ByRef combo As Windows.Forms.ComboBox, Optional ByVal VaciarAntes As Boolean = True) As Boolean
        Return Form.Control.Combo.Rellena(combo, ListaImpresoras(), VaciarAntes)
    End Function

    Public Shared Function RellenaCombo(ByRef combo As Windows.Forms.ToolStripComboBox, Optional ByVal VaciarAntes As Boolean = True) As Boolean
        Return Form.Control.Combo.Rellena(combo, ListaImpresoras(), VaciarAntes)
    End Function
#End Region

#Region "    Mostrar Impresora"
    Public Shared Function Mostrar(ByRef PSettings As Drawing.Printing.PrinterSettings) As DialogResult
        Try
            Dim PrintD As New Windows.Forms.PrintDialog
            ' Requests the extended Windows print dialog style.
            PrintD.UseEXDialog = True
            ' The dialog edits the caller's PrinterSettings object in place, so the chosen printer
            ' and options stay in PSettings after OK.
            PrintD.PrinterSettings = PSettings
            Return PrintD.ShowDialog
        Catch ex As Exception
            MostrarError(ex, "")
            Mostrar = Windows.Forms.DialogResult.Cancel
        End Try
    End Function
#End Region
#Region "   PrepararPagina"
    ''' <summary>
    ''' Shows the page-setup dialog against the caller's settings and returns the user's choice, or
    ''' Cancel after reporting an error.
    ''' </summary>
    Public Shared Function PrepararPagina(ByRef pSettings As Drawing.Printing.PrinterSettings) As DialogResult
        Try
            Dim PSDialog As New PageSetupDialog
            PSDialog.PrinterSettings = pSettings
            ' Binding to DefaultPageSettings makes the paper and orientation chosen here the
            ' values that AnchoPagina_mm and AltoPagina_mm read later.
            PSDialog.PageSettings = pSettings.DefaultPageSettings
            Return PSDialog.ShowDialog
        Catch ex As Exception
            MostrarError(ex, "")
            Return Windows.Forms.DialogResult.Cancel
        End Try
    End Function
#End Region
#Region "    Tamaño papel"
    ''' <summary>
    ''' Returns the printable width in millimetres for the current orientation.
    ''' </summary>
    Public Shared Function AnchoPagina_mm(ByRef pSettings As Drawing.Printing.PrinterSettings) As Single
        ' With no settings an A4 portrait width of 210 mm is assumed; AltoPagina_mm assumes 297
        ' mm.
        If pSettings Is Nothing Then Return 210
        Select Case pSettings.DefaultPageSettings.Landscape
            Case False ' Modo Orientación Dibujo Vertical
                ' PaperSize is in hundredths of an inch, so 827 becomes 8.27 in × 25.4 ≈ 210 mm;
                ' in landscape the height is used instead, so width and height swap.
                Return (pSettings.DefaultPageSettings.PaperSize.Width / 100) * 25.4
            Case True ' Modo Orientación Dibujo Horizontal
                Return (pSettings.DefaultPageSettings.PaperSize.Height / 100) * 25.4
        End Select
    End Function

    ''' <summary>
    ''' Returns the height in millimetres, mirroring AnchoPagina_mm with the paper sides swapped for
    ''' landscape.
    ''' </summary>
    Public Shared Function AltoPagina_mm(ByRef pSettings As Drawing.Printing.PrinterSettings) As Single
        If pSettings Is Nothing Then Return 297
        Select Case pSettings.DefaultPageSettings.Landscape
            Case False ' Modo Orientación Dibujo Vertical
                Return (pSettings.DefaultPageSettings.PaperSize.Height / 100) * 25.4
            Case True ' Modo Orientación Dibujo Horizontal
                Return (pSettings.DefaultPageSettings.PaperSize.Width / 100) * 25.4
        End Select
    End Function

#End Region
#Region "   Clase Lista"
    ''' <summary>
    ''' Holds per-job state in instance fields shared between ImprimirListado and the PrintPage
    ''' handler, so one instance should run one listing at a time.
    ''' </summary>
    Public Class Lista
        ''' <summary>
        ''' Each public entry point passes a type tag and only its own source to ImprimirListado,
        ''' leaving the other two sources Nothing.
        ''' </summary>
        Public Function Imprimir_DT(ByVal DT As DataTable, ByVal Titulo1 As String, Optional Titulo2 As String = "", Optional Titulo3 As String = "", Optional ByRef PSettings As Drawing.Printing.PrinterSettings = Nothing) As Boolean
            Return ImprimirListado("DataTable", DT, Nothing, Nothing, Titulo1, Titulo2, Titulo3, PSettings)
        End Function
        Public Function Imprimir_LV(ByVal LV As Windows.Forms.ListView, ByVal Titulo1 As String, Optional Titulo2 As String = "", Optional Titulo3 As String = "", Optional ByRef PSettings As Drawing.Printing.PrinterSettings = Nothing) As Boolean
            Try
                Return ImprimirListado("LV", Nothing, Nothing, LV, Titulo1, Titulo2, Titulo3, PSettings)
            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try
        End Function
        Public Function Imprimir_DataGrid(ByVal DataGr As Windows.Forms.DataGridView, ByVal Titulo1 As String, Optional Titulo2 As String = "", Optional Titulo3 As String = "", Optional ByRef PSettings As Drawing.Printing.PrinterSettings = Nothing) As Boolean
            Return ImprimirListado("DataGr", Nothing, DataGr, Nothing, Titulo1, Titulo2, Titulo3, PSettings)
        End Function
#Region "   Imprimir Listado"
        ''' <summary>
        ''' Collects the user's options, formats every row into fixed-width text and then previews
        ''' or prints it. It returns True when the dialog is cancelled too, and False only when an
        ''' exception is reported.
        ''' </summary>
        Private Function ImprimirListado(ByVal Tipo As String, ByVal DT As DataTable, ByVal DataGr As Windows.Forms.DataGridView, ByVal LV As Windows.Forms.ListView, ByVal Titulo1 As String, ByVal Titulo2 As String, ByVal Titulo3 As String, Optional ByVal PSettings As Drawing.Printing.PrinterSettings = Nothing) As Boolean
            Try
                Dim VistaPrevia, SoloSeleccion As Boolean
                Dim PrintData As New Text.StringBuilder()
                ' ****************************************************************************
                ' *** Creamos el documento definitivo con la información facilitada por el usuario
                PrintPaginaActual = 0
                Dim Numero As Integer
                Dim NCampos As Integer
                Dim Select1 As Boolean
                Dim Cabeceras As Boolean
                ' The Tipo tag must match one of the three sources; any other tag shows a message
                ' and aborts before a dialog opens.
                Select Case Tipo
                    Case "DataTable"
                        NCampos = DT.Columns.Count
                        Numero = 0
                    Case "LV"
                        NCampos = LV.Columns.Count
                        Numero = 0
                    Case "DataGr"
                        NCampos = DataGr.ColumnCount
                        Numero = 0
                    Case Else
                        MsgBox("TIPO INCORRECTO: ImprimirListado Tipo " & Tipo)
                        Return False
                End Select

                ' A fresh PrinterSettings, which targets the system default printer, is used when
                ' the caller supplies none.
                If PSettings Is Nothing Then PSettings = New Drawing.Printing.PrinterSettings
                Dim DimFrom As New FImprimirDT
                DimFrom._PSettings = PSettings
                DimFrom._Titulo1 = Titulo1
                DimFrom._Titulo2 = Titulo2
                DimFrom._Titulo3 = Titulo3
                DimFrom._LV = LV
                DimFrom._DataGr = DataGr
                DimFrom._DT = DT
                ' Only an OK from the options dialog builds and prints the listing; otherwise the
                ' dialog is just disposed.
                If DimFrom.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    PrintFila = 0
                    ' Takes back the settings the dialog may have replaced, so the printer chosen
                    ' there is used.
                    PSettings = DimFrom._PSettings
                    VistaPrevia = DimFrom._VistaPrevia
                    SoloSeleccion = DimFrom._SoloSeleccion
                    Dim Pd As New Drawing.Printing.PrintDocument
                    AddHandler Pd.PrintPage, AddressOf Pd_PrintPage
                    Pd.PrinterSettings = PSettings
                    PrintFila = 0
                    PrintMarco = DimFrom._ImprimirMarco
                    PrintFecha = DimFrom._ImprimirFechaImpresion
                    PrintCampos = DimFrom._ImprimirNombreCampos
                    PrintPagina = DimFrom._ImprimirNumeroPagina
                    PrintTitulo1 = DimFrom._Titulo1
                    PrintTitulo2 = DimFrom._Titulo2
                    PrintTitulo3 = DimFrom._Titulo3
                    ' Courier New is monospaced, so padding every field to a character count keeps
                    ' the columns aligned on paper.
                    PrintFont = New Font("Courier New", 8)
                    If PrintCampos = True Then
                        ' Si imprime cabecera
                        PrintCabecera = ""
                        ' The header is built once from the field names, over the same 1-based
                        ' column definitions that the detail lines use.
                        For i = 1 To DimFrom._NCampos
                            Dim Dato As String = DimFrom._Campos(i)
                            Dim Longitud As Integer = DimFrom._Longitudes(i)
                            ' Columns whose width is zero or below are left out of the header,
                            ' just as their data is blanked in the detail lines.
                            If Longitud > 0 Then
                                ' Si hay que ajustar el campo a la longitud
                                Select Case DimFrom._Alineaciones(i)
                                    ' Left-aligned names longer than the width are cut to width
                                    ' minus one plus a space, so "Nombre" at width 4 becomes "Nom
                                    ' ", which keeps a gap between columns.
                                    Case 0 ' Izquierda
                                        If Dato.Length > Longitud Then
                                            Dato = Dato.Substring(0, Longitud - 1) & " "
                                        Else
                                            Dato = Dato.PadRight(Longitud)
                                        End If
                                    ' Right-aligned names are padded to width minus one and
                                    ' followed by a space, so "Id" at width 5 becomes "   Id ".
                                    Case 1 ' Derecha
                                        If Longitud > 0 Then
                                            If Dato.Length > DimFrom._Longitudes(i) Then
                                                Dato = Dato.Substring(0, Longitud - 1) & " "
                                            Else
                                                Dato = Dato.PadLeft(Longitud - 1) & " "
                                            End If
                                        End If
                                End Select
                                PrintCabecera &= Dato
                            End If
                        Next
                    End If
                    ' *** Construimos el documento
                    Do
                        ' Reaching a row index past the end throws, and the catch ends the loop,
                        ' so this probe is what stops the row walk.
                        Try
                            Select Case Tipo
                                Case "DataTable"
                                    ' For a DataTable the probe only checks that the row exists;
                                    ' no selection state is read.
                                    Dim DatoCodigo As String = DT.Rows(PrintFila).Item(0).ToString
                                Case "LV"
                                    Select1 = LV.Items(PrintFila).Selected
                                Case Else
                                    Select1 = DataGr.Rows(PrintFila).Selected
                            End Select
                        Catch ex As Exception
                            Exit Do
                        End Try
                        ' When only the selection is wanted, unselected ListView or grid rows
                        ' still advance PrintFila but add no text.
                        If SoloSeleccion = True And Select1 = False Then
                            ' No imprimir, no está seleccionado
                        Else
                            ' Imprime Detalle
                            If Cabeceras Then PrintData.Append(vbCrLf)
                            ' *** Agrega Registro Detalle
                            Dim LineaDatos As String = ""
                            ' Each requested column is read from its source index in _Columnas(i),
                            ' which need not match the print position i.
                            For i = 1 To DimFrom._NCampos
                                ' Recorre las columnas definidas para imprimir
                                Dim Dato As String
                                Select Case Tipo
                                    Case "DataTable"
                                        ' DBNull prints as an empty field; other values use the
                                        ' format string stored for that source column, or ToString
                                        ' when that string is empty.
                                        If IsDBNull(DT.Rows(PrintFila).Item(DimFrom._Columnas(i))) Then
                                            Dato = ""
                                        Else
                                            Dim Formato As String = DimFrom._Formatos(DimFrom._Columnas(i))
                                            If Formato = "" Then
                                                Dato = DT.Rows(PrintFila).Item(DimFrom._Columnas(i)).ToString
                                            Else
                                                Dato = Format(DT.Rows(PrintFila).Item(DimFrom._Columnas(i)), Formato)
                                            End If
                                        End If
                                    Case "LV"
                                        ' ListView values come from the subitem at the source
                                        ' column index; subitem 0 is the item text itself.
                                        Dato = LV.Items(PrintFila).SubItems(DimFrom._Columnas(i)).Text
                                    Case Else ' DataGrid
                                        If IsNothing(DataGr.Item(DimFrom._Columnas(i), PrintFila).Value) Then
                                            Dato = ""
                                        Else
                                            Dato = DataGr.Item(DimFrom._Columnas(i), PrintFila).Value.ToString
                                        End If
                                End Select
                                ' A width of zero or below blanks the value, so that column takes
                                ' up no characters in the line.
                                Dim longitud As Integer = DimFrom._Longitudes(i)
                                If longitud <= 0 Then
                                    Dato = ""
                                Else
                                    ' Si hay que ajustar el campo a la longitud
                                    Select Case DimFrom._Alineaciones(i)
                                        Case 0 ' Izquierda
                                            If Dato.Length > longitud Then
                                                Dato = Dato.Substring(0, longitud)
                                            Else
                                                Dato = Dato.PadRight(longitud)
                                            End If
                                        Case 1 ' Derecha
                                            ' One character is reserved for the trailing separator
                                            ' space added after right-aligned values.
                                            longitud = longitud - 1
                                            If Dato.Length > longitud Then
                                                ' Numbers that do not fit are marked with hashes
                                                ' rather than cut silently: at width 6 the value
                                                ' "1234567" becomes "123##" plus a space, and "42"
                                                ' becomes "   42 ".
                                                Select Case longitud
                                                    Case 1
                                                        Dato = "#"
                                                    Case 2
                                                        Dato = "##"
                                                    Case Else
                                                        Dato = Dato.Substring(0, longitud - 2) & "##"
                                                End Select
                                            Else
                                                Dato = Dato.PadLeft(longitud)
                                            End If
                                            Dato &= " "
                                    End Select
                                End If
                                LineaDatos &= Dato
                            Next
                            ' A CRLF is added before every line except the first, so the text ends
                            ' without an empty last line, which the page loop relies on to stop.
                            PrintData.Append(LineaDatos)
                            Cabeceras = True
                        End If
                        ' The row index always advances, even for skipped rows, until the probe at
                        ' the top fails.
                        PrintFila += 1
                    Loop

                    ' The whole listing becomes one string that Pd_PrintPage splits line by line
                    ' across pages.
                    PrintString = PrintData.ToString
                    ' Sets the dialog's printer settings on the document again just before output,
                    ' so preview and print use the same printer.
                    Pd.PrinterSettings = DimFrom._PSettings
                    ' ****************************************************************************
                    ' MORE CODE AFTER THIS WILL DEPEND ON WHETHER YOU ARE PRINTING TO A PREVIEW SCREEN 
                    ' OR THE ACTUAL PRINTER
                    If VistaPrevia Then
                        ' Running the preview raises PrintPage for every page to render it, and
                        ' PrintPaginaActual returns to 0 afterwards, so Print from the preview
                        ' window can page again.
                        Dim Preview As New PrintPreviewDialog
                        Preview.Document = Pd

                        ' Maximizes preview window
                        Preview.WindowState = FormWindowState.Maximized
                        Preview.ShowDialog()
                    Else
                        ' Sends the pages straight to the printer.
                        Pd.Print() ' Only called if printing directly to a printer
                    End If
                End If
                ' The options dialog is kept open until printing ends, because its column arrays
                ' are read while the text is built.
                DimFrom.Dispose()
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try
        End Function
        ' VARIABLES *****************************************************************

        ' Fila actual del origen de datos
        Private PrintFila As Integer

        ''' <summary>
        ''' The detail and header font, defaulted again in Pd_PrintPage if it is ever Nothing.
        ''' </summary>
        Private PrintFont As Font

        ' Represents the string to be printed to the page.
        Private PrintString As String

        ' Imprimir marco de la Pagina
        Private PrintMarco As Boolean
        ' Imprimir fecha de impresión
        Private PrintFecha As Boolean
        ' Imprimir Pagina
        Private PrintPagina As Boolean
        ' Imprimir nombres de los Campos
        Private PrintCampos As Boolean

        ' Cabecera
        Private PrintCabecera As String
        ''' <summary>
        ''' The three title lines are drawn centred at the top of each page by ImprimirMarco when
        ''' they are not empty.
        ''' </summary>
        Private PrintTitulo1 As String
        Private PrintTitulo2 As String
        Private PrintTitulo3 As String
        Private PrintTitulo4 As String

        ''' <summary>
        ''' A page counter where 0 means a job is starting; it is zeroed before building and after
        ''' the last page.
        ''' </summary>
        Private PrintPaginaActual As Integer

        ''' <summary>
        ''' Draws one page: frame and headings first, then as many detail lines as fit, leaving the
        ''' rest of the text for the next PrintPage call.
        ''' </summary>
        Private Sub Pd_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)

            Try

                ' *** Iniciar
                ' The text is drawn through EVROLIN.Dibujo.DibujaTexto, which keeps it in
                ' millimetres under libgdiplus (Mono) as well.
                e.Graphics.PageUnit = GraphicsUnit.Millimeter

                ' Counts the lines drawn on this page.
                Dim i As Integer = 0

                Dim ypos As Single = 0
                Dim linesPerPage As Single = 0
                ' Detail lines start 24 mm from the left, matching the frame's left edge, and 39
                ' mm from the top, below the title box and field-name strip.
                Dim xPosPagina As Single = 24
                Dim yposInicio As Single = 39

                Dim line As String = Nothing

                ' Static keeps the text not yet printed between PrintPage calls for the same job.
                Static PrintString_ As String

                ' A zero counter marks the first page, so the remaining text is refilled from the
                ' full listing.
                If PrintPaginaActual = 0 Then PrintString_ = PrintString

                PrintPaginaActual += 1

                If PrintFont Is Nothing Then
                    ' default value if font is not set
                    PrintFont = New Font("Courier New", 8)
                End If

                ' Once PageUnit is millimetres, GetHeight returns the line spacing in millimetres.
                Dim lineHeight As Single = PrintFont.GetHeight(e.Graphics)
                ' Usable height is page height minus the 39 mm top, 10 mm margin and 3 mm footer
                ' room; on A4 portrait with a 3.5 mm line, (297 - 52) / 3.5 - 1 = 69 lines.
                linesPerPage = (CInt((Impresora.AltoPagina_mm(e.PageSettings.PrinterSettings)) - yposInicio - 10 - 3) / lineHeight) - 1

                ' 1. IMPRIMIR CABECERA PAGINA
                ImprimirMarco(e, PrintPaginaActual)

                ' 2. IMPRIMIR DETALLE
                Do While Not (i >= linesPerPage)
                    ' *** Obtener Siguiente Linea
                    Dim pos As Integer = InStr(PrintString_, vbCrLf)
                    ' With no CRLF left, the rest of the text is the last line and the buffer is
                    ' emptied.
                    If pos = 0 Then
                        line = PrintString_
                        PrintString_ = ""
                    Else
                        ' InStr is 1-based, so pos - 1 characters end just before the CR, and
                        ' Substring(pos + 1) skips both CR and LF.
                        line = PrintString_.Substring(0, pos - 1)
                        PrintString_ = PrintString_.Substring(pos + 1)
                    End If

                    If line Is Nothing Then
                        Exit Do
                    End If
                    ' Lines are spaced by the font's own height, starting at the detail origin.
                    ypos = yposInicio + (i * lineHeight)
                    ' We must set up a new StringFormat class to handle the tabs
                    ' With our printing.
                    EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, PrintFont, line, xPosPagina, ypos, New StringFormat)
                    ' A PrintPage event is raised for each page to be printed. So here we increase 
                    ' value of i by the number of lines we printed and test to see if we should
                    ' raise the event once more and print another page. 
                    i += 1
                    ' A line containing a form feed ends the page early and asks for another page.
                    If InStr(line, vbFormFeed) > 0 Then
                        e.HasMorePages = True
                        Exit Sub
                    ElseIf (PrintString_ = "") Then
                        Exit Do
                    End If
                Loop


                ' Any text left over means another PrintPage call is needed.
                If Not PrintString_ = "" Then
                    e.HasMorePages = True   ' If we have more lines to print, raise the event again.
                Else
                    e.HasMorePages = False  ' No more lines to print, do not raise the event again.
                    ' Zeroing the counter lets the next preview or print of this document start
                    ' from the full text again.
                    PrintPaginaActual = 0
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub


        ''' <summary>Imprime las líneas típicas de un listado, marco, paginación, etc.</summary>
        Private Function ImprimirMarco(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal NumeroPagina As Integer) As Boolean
            Try
                ' The frame origin is 24 mm from the left and 10 mm from the top, in the
                ' millimetre units set by the caller.
                Dim xLeft As Integer = 24
                Dim yTop As Integer = 10

                ' Bounds es la manera más eficiente que he encontrado de dibujar un contorno,
                ' para ello hay que saber el X,Y- X,Y+ y X_,Y-
                Dim bounds As New Pen(Color.Black, 0)

                ' Leaves a 10 mm margin on the right and bottom; on A4 portrait the frame is 176 ×
                ' 277 mm.
                Dim ancho As Integer = CInt(Impresora.AnchoPagina_mm(ev.PageSettings.PrinterSettings)) - xLeft - 10
                Dim alto As Integer = CInt(Impresora.AltoPagina_mm(ev.PageSettings.PrinterSettings)) - yTop - 10

                ' Este es el rectangulo CUADRO ' Es un rectangulo que incluye el canto
                Dim rectangulo As New Rectangle(xLeft, yTop, ancho, alto)
                ' A pen width of 0 draws the thinnest line the device allows.
                If PrintMarco Then ev.Graphics.DrawRectangle(bounds, rectangulo)

                Dim sf As New StringFormat
                sf.Alignment = StringAlignment.Center  ' Set alignment
                ' ****************************************************************************
                '   *** DIBUJAR titulo
                ' Set up the font and brush for the text and draw it.
                Dim PrintTitleFont As New Font("Verdana", 14, FontStyle.Bold)
                If Not PrintTitulo1 = "" Then
                    ' The title sits in a 20 mm box across the frame, from 10 to 30 mm down the
                    ' page.
                    Dim rectangulo1 As New Rectangle(xLeft, yTop, ancho, 20)
                    ev.Graphics.DrawRectangle(bounds, rectangulo1)

                    ' With centre alignment the x position is the frame's midpoint, so on A4 the
                    ' text is centred at 24 + 88 = 112 mm.
                    EVROLIN.Dibujo.DibujaTexto(ev.Graphics, Brushes.Black, PrintTitleFont, PrintTitulo1, xLeft + (ancho / 2), yTop + 5, sf)
                End If

                ' *** Subtitulo 2,3,4,5
                Dim PrintSubTitleFont As New Font("Verdana", 10, FontStyle.Regular)
                If Not PrintTitulo2 = "" Then
                    ' Each subtitle is placed below the title by adding the measured font heights,
                    ' so a missing subtitle 2 still leaves subtitle 3 in its usual place.
                    EVROLIN.Dibujo.DibujaTexto(ev.Graphics, Brushes.Black, PrintSubTitleFont, PrintTitulo2, xLeft + (ancho / 2), (yTop + 5 + PrintTitleFont.GetHeight(ev.Graphics)), sf)
                End If

                If Not PrintTitulo3 = "" Then
                    EVROLIN.Dibujo.DibujaTexto(ev.Graphics, Brushes.Black, PrintSubTitleFont, PrintTitulo3, xLeft + (ancho / 2), (yTop + 5 + PrintTitleFont.GetHeight(ev.Graphics) + PrintSubTitleFont.GetHeight(ev.Graphics)), sf)
                End If

                ' *** Imprimir Nombres de campos ponemos linea superior
                If PrintCampos Then
                    ' Imprimimos rectangulo los nombres
                    Dim rectCampos As New Rectangle(xLeft, yTop + 20, ancho, 6)
                    ' A 6 mm strip below the title box holds the field names, ending at 36 mm,
                    ' just above the 39 mm where detail lines start.
                    ev.Graphics.DrawRectangle(bounds, rectCampos)
                    Dim TitleFontBold = New Font(PrintFont.Name, PrintFont.Size, FontStyle.Bold)
                    ' The header is drawn at the same left edge as the detail lines, so the padded
                    ' names line up with the columns.
                    EVROLIN.Dibujo.DibujaTexto(ev.Graphics, Brushes.Black, PrintFont, PrintCabecera, xLeft, yTop + 21)
                End If

                ' *** Imprimir Fecha
                Dim PrintFooterFont As New Font("Verdana", 7, FontStyle.Regular)
                If PrintFecha Then
                    ' The print date and time are formatted as day/month/year and 24-hour time.
                    Dim s As String = Format(Now, "dd/MM/yyyy HH:mm")
                    Dim sf2 As New StringFormat
                    sf2.Alignment = StringAlignment.Far
                    ' Right alignment puts the date's right end on the frame's right edge, on the
                    ' bottom frame line.
                    EVROLIN.Dibujo.DibujaTexto(ev.Graphics, Brushes.Black, PrintFooterFont, s, xLeft + ancho, yTop + alto, sf2)
                End If

                ' *** Imprimir Numero de Pagina
                If PrintPagina Then
                    ' The page number sits at the bottom-left corner, across from the date.
                    Dim s As String = "Página " & Format(NumeroPagina, "")
                    EVROLIN.Dibujo.DibujaTexto(ev.Graphics, Brushes.Black, PrintFooterFont, s, xLeft, yTop + alto)
                End If
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try

            ' *** HECHO
        End Function

#End Region

    End Class
#End Region

End Class
