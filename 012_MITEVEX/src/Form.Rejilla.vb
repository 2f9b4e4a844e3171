' Helper routines for a DataGridView. Each instance method passes the grid stored in _dataGr to a
' Shared counterpart that takes the grid as an argument, so the same logic also works on any grid
' without an instance. The routines read cell values as Integer, Long or text, fall back to 0 or
' an empty string, and print through Impresora.Lista. They also copy the grid as tab-separated
' text through __TextoCeldaACopiar, write a SpreadsheetML file, compute pixel positions so a
' control can be laid over a cell, force pending edits to commit, and replace a grid with an
' unbound copy. Most Shared routines catch every exception, report it through MostrarError and
' return a neutral value (0, "", False or an empty Point), so callers should check for that value
' rather than expect an exception. The nested __Eventos class keeps its own grid reference and
' editing state.
Imports SL.SYS
Imports SL.BD
Imports TallaVik.Extensiones
Imports System.Text
Imports System.IO
Imports MITEVEX.Mensajes

Partial Public Class Form

    Partial Public Class Control

        Partial Public Class __DataGr

            ''' <summary>
            ''' Grid that every instance wrapper forwards to its Shared counterpart. Desvincular
            ''' passes this field ByRef, so after a successful call it refers to the new copy rather
            ''' than the original control.
            ''' </summary>
            Private _dataGr As DataGridView


            ''' <summary>
            ''' devuelve el valor integer de una celda de un datagridview. Si no es numérico devuelve 0. Si ocurre algún error devuelve 0
            ''' </summary>
            ''' <param name="DataGr"></param>
            ''' <param name="columna"></param>
            ''' <param name="fila"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function __DimeValorI(ByVal DataGr As DataGridView, ByVal columna As Integer, ByVal fila As Integer) As Integer
                ' The indexer takes the column first, then the row. An out-of-range index throws,
                ' the exception is caught below, and the result is 0.
                Try
                    If DataGr(columna, fila).Value Is Nothing Then
                        Return 0
                    ElseIf IsNumeric(DataGr(columna, fila).Value) Then
                        ' CType on a numeric string rounds instead of truncating: "12.6" gives 13.
                        ' A value beyond the Integer range, such as "3000000000", throws an
                        ' overflow, which is caught and gives 0.
                        Return CType(DataGr(columna, fila).Value, Integer)
                    Else
                        ' No es numérico
                        Return 0
                    End If

                Catch ex As Exception
                    ' The user sees the error, but the caller still gets 0. A return of 0 can
                    ' therefore mean a real zero, an empty cell, non-numeric text or a failure.
                    MostrarError(ex, "")
                    Return 0
                End Try
            End Function


            ''' <summary>
            ''' Long version of the cell reader for the stored grid. It has the same null,
            ''' non-numeric and error fallbacks as __DimeValorI.
            ''' </summary>
            Public Function DimeValorL(ByVal columna As Integer, ByVal fila As Integer) As Long
                Return __DimeValorL(_dataGr, columna, fila)
            End Function


            ''' <summary>
            ''' Devuelve un valor de tipo Long (Int64) de una celda de un DataGridView
            ''' </summary>
            ''' <param name="DataGr"></param>
            ''' <param name="Columna"></param>
            ''' <param name="Fila"></param>
            ''' <returns></returns>
            Public Shared Function __DimeValorL(ByVal DataGr As DataGridView, ByVal Columna As Integer, ByVal Fila As Integer) As Long

                ' Identical flow to __DimeValorI, except the conversion targets Long. A value such
                ' as "3000000000", which overflows __DimeValorI, comes back intact here.
                Try
                    If DataGr(Columna, Fila).Value Is Nothing Then
                        Return 0
                    ElseIf IsNumeric(DataGr(Columna, Fila).Value) Then
                        Return CType(DataGr(Columna, Fila).Value, Long)
                    Else
                        ' No es numérico
                        Return 0
                    End If

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return 0
                End Try
            End Function


            ''' <summary>
            ''' Imprime el contenido del Listado. Si ContenidoTituloRepetido se informa, 
            ''' en caso de que haya salto de página el valor se imprimirá en el título
            ''' </summary>
            ''' <param name="pSettings">opcional para indicar la impresora</param>
            ''' <returns></returns>
            Public Function Imprimir(ByRef titulo1 As String, Optional ByRef titulo2 As String = "", _
                     Optional ByRef titulo3 As String = "", Optional ByRef pSettings As System.Drawing.Printing.PrinterSettings = Nothing) As Boolean
                ' Returns whatever __Imprimir returns for the stored grid. The titles are passed
                ' on ByRef unchanged.
                Return __Imprimir(_dataGr, titulo1, titulo2, titulo3, pSettings)
            End Function


            ''' <summary>
            ''' Imprime el contenido de un DataGrid. Si ContenidoTituloRepetido se informa, 
            ''' en caso de que haya salto de página el valor se imprimirá en el título
            ''' </summary>
            ''' <param name="PSettings">opcional para indicar la impresora</param>
            ''' <returns></returns>
            Public Shared Function __Imprimir(ByRef DataGr As DataGridView, ByRef Titulo1 As String, _
                 Optional ByRef Titulo2 As String = "", Optional ByRef Titulo3 As String = "", Optional ByRef PSettings As System.Drawing.Printing.PrinterSettings = Nothing) As Boolean
                ' A new Impresora.Lista is created for every call, so no printer state is kept
                ' between calls. Any exception during printing turns into False after the error is
                ' shown.
                Try
                    Dim ListadoImp As New Impresora.Lista
                    Return ListadoImp.Imprimir_DataGrid(DataGr, Titulo1, Titulo2, Titulo3, PSettings)
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Permite forzar el grabar los nuevos datos introducidos en una celda. 
            ''' Simula la pulsación de una tecla para salir de la celda en edición,
            ''' lo que provoca que se actualice el valor de la celda y se pase a la celda siguiente.
            ''' </summary>
            ''' <returns>False si ha habido algún error en el proceso</returns>
            ''' <remarks>Retocado 19/04/19</remarks>
            Public Function TerminarEdicion() As Boolean
                ' Forwards the stored grid. A True result means no exception occurred, not that
                ' the row was committed.
                Return __TerminarEdicion(_dataGr)
            End Function
            Public Shared Function __TerminarEdicion(ByVal DataGr As DataGridView) As Boolean
                ' EndEdit pushes the editing control's text into the cell first. Only after that
                ' can IsCurrentRowDirty show whether the row itself still has uncommitted changes.
                Try
                    DataGr.EndEdit()
                    ' Esto sirve para que salte mensaje cuando se trata de grabar un DataRow con error cuando
                    ' no es la Fila Current
                    If DataGr.IsCurrentRowDirty Then
                        ' Changing CurrentCell to another row makes the grid validate and commit
                        ' the current row. The target is the row above when one exists, otherwise
                        ' row 1 below, and only a single-row grid falls back to a keystroke.
                        If DataGr.CurrentCell.RowIndex > 0 Then
                            ' Movemos a la celda superior para que salte la validación
                            DataGr.CurrentCell = DataGr(DataGr.CurrentCell.ColumnIndex, DataGr.CurrentCell.RowIndex - 1)
                        ElseIf DataGr.Rows.Count > 1 Then
                            ' Movemos a la celda inferior para que salte la validación
                            DataGr.CurrentCell = DataGr(DataGr.CurrentCell.ColumnIndex, 1)
                        Else
                            ' SendKeys delivers the TAB to whichever control has focus, so this
                            ' branch relies on the grid being focused.
                            SendKeys.Send("{TAB}")
                        End If
                        DataGr.Refresh()
                        ' If the row is still dirty after the move, the user is only asked to
                        ' change row manually. The function still returns True.
                        If DataGr.IsCurrentRowDirty Then MsgBox("Para validar correctamente, mueva el cursor de fila antes de grabar. Gracias.")
                    End If
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Devuelve el texto de una celda de un DataGridView tomando los datos de la propia celda
            ''' </summary>
            ''' <returns></returns>
            ''' <remarks>ReadOnly</remarks>
            Public Function DimeTexto(ByVal columna As Integer, ByVal fila As Integer) As String
                ' Text reader for the stored grid. It returns "" on a null value or on any error.
                Return __DimeTexto(_dataGr, columna, fila)
            End Function
            Public Shared Function __DimeTexto(ByVal DataGr As DataGridView, ByVal Columna As Integer, ByVal Fila As Integer) As String
                Try
                    If DataGr(Columna, Fila).Value Is Nothing Then Return ""
                    ' Uses the raw Value's ToString, not the cell's FormattedValue. Column format
                    ' strings are ignored, and numbers follow the current culture, so 1.5 may come
                    ' out as "1,5".
                    Return DataGr(Columna, Fila).Value.ToString
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                End Try
            End Function


            ''' <summary>
            ''' Export wrapper for the stored grid. The result is True only if the whole file was
            ''' written without an exception.
            ''' </summary>
            Public Function ExportExcel(ByVal RutaArchivo As String, Optional ByVal AbrirExcel As Boolean = False) As Boolean
                Return __ExportExcel(_dataGr, RutaArchivo, AbrirExcel)
            End Function


            ''' <summary>
            ''' Copia el contenido del listado en el portapapeles.
            ''' </summary>
            ''' <param name="SoloCeldasSeleccionadas">Copia sólo las celdas seleccionadas</param>
            ''' <param name="ReemplazarPuntoPorSeparadorDecimal">Si está puesto a True, todos los puntos que formen parte de números
            '''será reemplazados por el separador decimlal del sistema. Ej: si el separador del Dataviews es "." y 
            '''el separador del sistema es "," se reemplazarán todos los puntos por comas</param>
            ''' <returns>False si ocurre algún error</returns>
            ''' <remarks>Retocado 12/09/19</remarks>
            Public Function CopiarListado(Optional ByVal SoloCeldasSeleccionadas As Boolean = False, Optional ByVal ReemplazarPuntoPorSeparadorDecimal As Boolean = False) As Boolean
                ' Copy wrapper for the stored grid. Both options are passed unchanged to
                ' __CopiarListado.
                Return __CopiarListado(_dataGr, SoloCeldasSeleccionadas, ReemplazarPuntoPorSeparadorDecimal)
            End Function
            Public Shared Function __CopiarListado(ByRef DataGr As DataGridView, Optional ByVal SoloCeldasSeleccionadas As Boolean = False, Optional ByVal ReemplazarPuntoPorSeparadorDecimal As Boolean = False) As Boolean
                Try
                    ' Set after the first piece of output, so a line break is written only between
                    ' rows and the text never starts with a blank line.
                    Dim IncluirSaltoLinea As Boolean = False
                    Dim Texto As New System.Text.StringBuilder

                    Dim NumColumns As Integer = DataGr.ColumnCount
                    ' Stays 0, so both modes scan columns from the first one.
                    Dim NumColumnasFijas As Integer = 0


                    ' Selected-only mode skips hidden columns and unselected cells, and gaps leave
                    ' no empty field. With cells (1,0), (2,0) and (1,2) selected and texts a, b
                    ' and c, the output is "a" TAB "b", a line break, then "c". Row 1 adds
                    ' nothing, not even an empty line.
                    If SoloCeldasSeleccionadas Then
                        Dim I As Integer
                        For Each R As DataGridViewRow In DataGr.Rows
                            Dim FirtsColum As Boolean = True
                            Dim Contador As Integer = 0
                            For I = NumColumnasFijas To NumColumns - 1
                                If DataGr.Columns(I).Visible And DataGr(I, R.Index).Selected Then
                                    If FirtsColum Then
                                        FirtsColum = False
                                        If IncluirSaltoLinea Then
                                            Texto.Append(vbCrLf)
                                        End If
                                    Else
                                        If Contador > 0 Then Texto.Append(vbTab)
                                    End If
                                    Dim TextotCelda As String = __TextoCeldaACopiar(DataGr, I, R.Index, ReemplazarPuntoPorSeparadorDecimal)
                                    Texto.Append(TextotCelda)
                                    IncluirSaltoLinea = True
                                    Contador += 1
                                End If
                            Next
                        Next
                    Else
                        ' Full mode writes one header line of visible column Name values, not
                        ' HeaderText, then one line per row. All lines have the same number of
                        ' tab-separated fields.
                        Dim I As Integer
                        Dim PrimeraCabecera As Boolean = True
                        For I = NumColumnasFijas To NumColumns - 1
                            If Not DataGr.Columns(I).Visible Then Continue For
                            If PrimeraCabecera Then PrimeraCabecera = False Else Texto.Append(vbTab)
                            Dim NombreColumna As String = DataGr.Columns(I).Name
                            Texto.Append(NombreColumna)
                        Next
                        IncluirSaltoLinea = True

                        ' DataGr.Rows includes the new-row placeholder when AllowUserToAddRows is
                        ' on, so that row is copied too, unlike __ExportExcel.
                        For Each R As DataGridViewRow In DataGr.Rows
                            If IncluirSaltoLinea Then Texto.Append(vbCrLf)
                            Dim FirtsColum As Boolean = True
                            For I = NumColumnasFijas To NumColumns - 1
                                If DataGr.Columns(I).Visible Then
                                    If FirtsColum Then FirtsColum = False Else Texto.Append(vbTab)
                                    Dim TextotCelda As String = __TextoCeldaACopiar(DataGr, I, R.Index, ReemplazarPuntoPorSeparadorDecimal)
                                    Texto.Append(TextotCelda)
                                End If
                            Next
                            IncluirSaltoLinea = True
                        Next
                    End If

                    ' The assembled text goes to Sistema.CopiarTexto, and its Boolean result
                    ' becomes this function's result.
                    Return Sistema.CopiarTexto(Texto.ToString)

                Catch ex As Exception
                    MostrarError(ex, "Función DataGr_CopiarListado() ")
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Returns the cell text, adjusted only when the flag is set and the column's
            ''' DefaultCellStyle is right-aligned (Top, Middle or Bottom). Right alignment is the
            ''' only sign used to treat a column as numeric.
            ''' </summary>
            Private Shared Function __TextoCeldaACopiar(ByVal DataGr As DataGridView, ByVal Columna As Integer, ByVal Fila As Integer, ByVal ReemplazarPuntoPorSeparadorDecimal As Boolean) As String
                Try
                    Dim Texto As String = __DimeTexto(DataGr, Columna, Fila)
                    If ReemplazarPuntoPorSeparadorDecimal Then
                        Select Case DataGr.Columns(Columna).DefaultCellStyle.Alignment
                            Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                                Dim SeparadorDecimalSistema As String = TallaVik.Extensiones.SYS_SeparadorDecimal
                                ' Nothing is replaced when the system separator is ".". With ","
                                ' as separator, "12.5" silently becomes "12,5". "1.234,50" already
                                ' contains a comma, so the user is asked for that cell before any
                                ' change.
                                Select Case SeparadorDecimalSistema
                                    Case Is <> "."
                                        If InStr(Texto, ".") > 0 Then
                                            Dim Convertir As Boolean = False
                                            If InStr(Texto, SeparadorDecimalSistema) = 0 Then Convertir = True Else _
                                                    If MsgBox("¿Desea reemplazar los puntos por el separador decimal:" & SeparadorDecimalSistema & "?" & vbCrLf & Texto, vbYesNo) = vbYes Then Convertir = True
                                            If Convertir Then
                                                Texto = Texto.Replace(".", SeparadorDecimalSistema)
                                                ' The converted text of this single cell is also
                                                ' placed on the clipboard here. __CopiarListado then
                                                ' passes the whole assembled text to
                                                ' Sistema.CopiarTexto.
                                                Clipboard.SetText(Texto)
                                            End If
                                        End If
                                End Select
                                ' This step runs for every right-aligned column when the flag is
                                ' set, even if no replacement was made. Text that is not numeric
                                ' but starts with a digit gets a leading "+": "12/05" becomes
                                ' "+12/05", while "12,5" and "abc" stay as they are.
                                If IsNumeric(Texto) Then
                                Else
                                    If Texto.Trim <> "" Then
                                        ' Trim guarantees at least one character, so Substring(0,
                                        ' 1) cannot fail. The "+" is still prefixed to the
                                        ' untrimmed text.
                                        Dim PrimerCaracter As String = Texto.Trim.Substring(0, 1)
                                        If IsNumeric(PrimerCaracter) Then Texto = "+" & Texto
                                    End If
                                End If
                        End Select
                    End If
                    Return Texto
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                End Try
            End Function


            ''' <summary>
            ''' Coordinate wrapper for the stored grid. Fila defaults to 0.
            ''' </summary>
            Public Function DimeCoordenadas(ByVal Columna As Integer, Optional ByVal Fila As Integer = 0) As Point
                Return __DimeCoordenadas(_dataGr, Columna, Fila)
            End Function
            Public Shared Function __DimeCoordenadas(ByVal DataGr As DataGridView, ByVal Columna As Integer, Optional ByVal Fila As Integer = 0) As Point
                ' Nothing converts to an empty Point (0, 0). A negative column therefore looks the
                ' same as a grid with nothing displayed.
                If Columna < 0 Then Return Nothing
                If DataGr.FirstDisplayedCell Is Nothing Then Return New Point(0, 0)

                Dim x As Integer
                ' Sums the widths of visible columns from the first displayed column up to and
                ' including Columna, so x ends at the right edge of Columna. With widths 100 and
                ' 80 starting at column 0, Columna 1 gives 180. A column left of the first
                ' displayed one adds nothing.
                For i As Integer = DataGr.FirstDisplayedCell.ColumnIndex To Columna
                    If DataGr.Columns(i).Visible Then
                        x += DataGr.Columns(i).Width
                    End If
                Next
                ' Columas cortadas en la cabecera
                x -= DataGr.FirstDisplayedScrollingColumnHiddenWidth
                ' y is likewise the bottom edge of Fila, counted from the first displayed row. A
                ' row outside 0..RowCount-1 leaves y at 0, and the column header height is never
                ' added.
                Dim y As Integer = 0
                If Fila >= 0 And Fila <= DataGr.RowCount - 1 Then
                    For i As Integer = DataGr.FirstDisplayedCell.RowIndex To Fila
                        If DataGr.Rows(i).Visible Then
                            y += DataGr.Rows(i).Height
                        End If
                    Next
                End If

                ' Adds the content offset inside the first displayed cell, plus the row header
                ' width when row headers are shown.
                x += DataGr.FirstDisplayedCell.ContentBounds.Location.X
                If DataGr.RowHeadersVisible Then x += DataGr.RowHeadersWidth
                Return New Point(x, y)
            End Function

            ''' <summary>
            ''' Devuelve las coordenadas X,Y que deberá de tener un objeto (opcional) para posicionarse encima de una determinada celda.
            ''' Si el objeto es aliniado a la derecha, se calculará la coordenada X del final de la celda menos el ancho del objeto.
            ''' </summary>
            ''' <param name="ObjetoAPosicionar"></param>
            ''' <returns></returns>
            Public Function DimeCoordenadasFinalCeldaActiva(Optional ObjetoAPosicionar As System.Windows.Forms.Control = Nothing, Optional DarMensajeError As Boolean = True, Optional ByRef RespError As String = "") As Point
                ' Wrapper that positions ObjetoAPosicionar over the stored grid's current cell.
                ' Errors are reported through the optional flags and RespError.
                Return __DimeCoordenadasFinalCeldaActiva(_dataGr, ObjetoAPosicionar, DarMensajeError, RespError)
            End Function
            Public Shared Function __DimeCoordenadasFinalCeldaActiva(ByVal DataGr As DataGridView, Optional ByVal ObjetoAPosicionar As System.Windows.Forms.Control = Nothing, Optional DarMensajeError As Boolean = True, Optional ByRef RespError As String = "") As Point
                Try
                    ' An empty Point here, from no current cell, cannot be told apart from the (0,
                    ' 0) returned when nothing is displayed.
                    If DataGr.CurrentCell Is Nothing Then Return Nothing
                    Dim Fila, Columna As Integer
                    Fila = DataGr.CurrentCell.RowIndex
                    Columna = DataGr.CurrentCell.ColumnIndex


                    If DataGr.FirstDisplayedCell Is Nothing Then Return New Point(0, 0)

                    Dim x As Integer
                    ' Same edge computation as __DimeCoordenadas, but for the current cell. The
                    ' row is always in range because it comes from CurrentCell.
                    For i As Integer = DataGr.FirstDisplayedCell.ColumnIndex To Columna
                        If DataGr.Columns(i).Visible Then
                            x += DataGr.Columns(i).Width
                        End If
                    Next
                    ' Columas cortadas en la cabecera
                    x -= DataGr.FirstDisplayedScrollingColumnHiddenWidth
                    Dim y As Integer = 0
                    For i As Integer = DataGr.FirstDisplayedCell.RowIndex To Fila
                        If DataGr.Rows(i).Visible Then
                            y += DataGr.Rows(i).Height
                        End If
                    Next

                    x += DataGr.FirstDisplayedCell.ContentBounds.Location.X
                    If DataGr.RowHeadersVisible Then x += DataGr.RowHeadersWidth
                    ' Without a control, the bare right and bottom edge is returned and nothing is
                    ' moved.
                    If ObjetoAPosicionar Is Nothing Then Return New Point(x, y)
                    ' Only MiddleLeft and BottomLeft keep x at the cell's right edge. Any other
                    ' alignment, TopLeft included, subtracts the control's width so its right side
                    ' lines up with the cell's. The control is moved by setting its Location.
                    Select Case DataGr.Columns(Columna).DefaultCellStyle.Alignment
                        Case DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.BottomLeft
                        Case Else
                            x -= ObjetoAPosicionar.Width
                    End Select
                    Dim Coordenadas As New Point(x, y)
                    ObjetoAPosicionar.Location = Coordenadas
                    Return Coordenadas
                Catch ex As Exception
                    ' After the catch the function reaches End Function without a Return, so the
                    ' caller gets an empty Point. The exception text is available in RespError
                    ' either way.
                    If DarMensajeError Then MostrarError(ex, "")
                    RespError = ex.ToString
                End Try
            End Function


            ''' <summary>
            ''' Exporta los datos de un DataGridView a un archivo Excel
            ''' </summary>
            ''' <param name="RutaArchivo">ruta completa del archivo exportado</param>
            ''' <param name="AbrirExcel">Pasar a true si después de crear el archivo deseas ver automáticamente los datos en Excel</param>
            ''' <returns>False si ocurre algún error</returns>
            ''' <remarks>Se puntúa 9</remarks>
            Public Shared Function __ExportExcel(ByVal DataGr As DataGridView, ByVal RutaArchivo As String, Optional ByVal AbrirExcel As Boolean = False) As Boolean
                ' Writes an XML Spreadsheet document and overwrites any existing file, because
                ' append is False. The mso-application instruction marks it as an Excel sheet.
                ' Every column is written, hidden ones included, and every value is typed String,
                ' so numbers arrive as text.
                Try
                    Dim Writer As New StreamWriter(RutaArchivo, False)
                    Writer.WriteLine("<?xml version=""1.0""?>")
                    Writer.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
                    Writer.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
                    Writer.WriteLine("  <ss:Styles>")
                    ' A "1" style for the header row.
                    Writer.WriteLine("    <ss:Style ss:ID=""1"">")
                    Writer.WriteLine("      <ss:Font ss:Bold=""1""/>")
                    Writer.WriteLine("      <ss:Alignment ss:Horizontal=""Center"" ss:Vertical=""Center"" ss:WrapText=""1""/>")
                    Writer.WriteLine("      <ss:Interior ss:Color=""#C0C0C0"" ss:Pattern=""Solid""/>")
                    Writer.WriteLine("    </ss:Style>")
                    ' A "2" style for general rows
                    Writer.WriteLine("    <ss:Style ss:ID=""2"">")
                    Writer.WriteLine("      <ss:Alignment ss:Vertical=""Center"" ss:WrapText=""1""/>")
                    Writer.WriteLine("    </ss:Style>")

                    Writer.WriteLine("  </ss:Styles>")

                    Writer.WriteLine("<ss:Worksheet ss:Name=""Sheet1"">")
                    Writer.WriteLine("  <ss:Table>")
                    For i As Integer = 0 To DataGr.Columns.Count - 1
                        ' Each column's pixel width is written unchanged as the ss:Width
                        ' attribute.
                        Writer.WriteLine(String.Format("    <ss:Column ss:Width=""{0}""/>", DataGr.Columns(i).Width))
                    Next

                    ' Write the header row.
                    Writer.WriteLine("    <ss:Row>")
                    For i As Integer = 0 To DataGr.Columns.Count - 1
                        ' Headers use HeaderText, unlike the clipboard copy, which uses column
                        ' Name. SecurityElement.Escape replaces &, <, >, quotes and apostrophes,
                        ' so cell text cannot break the XML.
                        Writer.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", System.Security.SecurityElement.Escape(DataGr.Columns(i).HeaderText)))
                    Next
                    Writer.WriteLine("    </ss:Row>")

                    ' When AllowUserToAddRows is True, the last row is a place holder 
                    ' that you do not want to save.
                    Dim StopRow As Integer
                    ' The row loop ends at RowCount - StopRow. With the placeholder and RowCount
                    ' 5, rows 0 to 3 are written. Without it, every row is written, and an empty
                    ' grid gives 0 To -1, so no row element at all.
                    If DataGr.AllowUserToAddRows Then
                        StopRow = 2
                    Else
                        StopRow = 1
                    End If

                    ' Write the remaining rows.
                    Dim Datos As String
                    For row As Integer = 0 To DataGr.RowCount - StopRow
                        ' Each row element keeps the grid row's Height.
                        Writer.WriteLine(String.Format("    <ss:Row ss:Height=""{0}"">", DataGr.Rows(row).Height))
                        For col As Integer = 0 To DataGr.Columns.Count - 1
                            If DataGr(col, row).Value Is Nothing Then
                                Datos = ""
                            Else
                                Datos = DataGr(col, row).Value.ToString
                            End If
                            If Datos = Nothing Then Datos = ""
                            Writer.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", System.Security.SecurityElement.Escape(Datos)))
                        Next
                        Writer.WriteLine("    </ss:Row>")
                    Next

                    Writer.WriteLine("  </ss:Table>")
                    Writer.WriteLine("</ss:Worksheet>")
                    Writer.WriteLine("</ss:Workbook>")

                    ' The file is closed before it is opened so that everything is flushed. An
                    ' exception earlier skips Close and is reported through MostrarError.
                    Writer.Close()
                    ' Opening the file is handed to Sistema.EjecutarArchivo with the "open" verb.
                    ' Its own outcome does not change the True result.
                    If AbrirExcel Then Sistema.EjecutarArchivo(RutaArchivo, "", "", ProcessWindowStyle.Normal, "open", 0)
                    Return True

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Desvincula un StrGridView: crea una instancia del mismo e importa todo su contenido en esta
            ''' </summary>
            ''' <param name="Origen">Referencia al control original</param>
            ''' <returns>False si ocurre algún error</returns>
            Public Shared Function __Desvincular(ByRef Origen As TelreVia.StrGridView) As Boolean
                ' Builds a new StrGridView in the same parent, position and size, then hides the
                ' original. No DataSource is assigned, so the copied rows are unbound and edits no
                ' longer reach whatever the original was bound to. The original stays hidden in
                ' its parent.
                Try
                    Dim Destino As New TelreVia.StrGridView

                    Destino.Parent = Origen.Parent
                    Destino.Location = Origen.Location
                    Destino.Size = Origen.Size
                    Destino.Visible = True
                    Origen.Visible = False

                    Destino.Anchor = Origen.Anchor
                    Destino.Dock = Origen.Dock

                    Destino.ReadOnly = Origen.ReadOnly
                    Destino.AllowUserToAddRows = Origen.AllowUserToAddRows
                    Destino.AllowUserToDeleteRows = Origen.AllowUserToDeleteRows
                    Destino.RowHeadersVisible = Origen.RowHeadersVisible
                    Destino.AllowUserToResizeRows = Origen.AllowUserToResizeRows
                    Destino.AllowUserToResizeColumns = Origen.AllowUserToResizeColumns

                    Destino.Rows.Clear()
                    Destino.Columns.Clear()
                    For Each col As DataGridViewColumn In Origen.Columns
                        ' Columns are cloned, so settings such as header, width and style travel
                        ' with them, but each clone belongs to the new grid.
                        Destino.Columns.Add(CType(col.Clone, DataGridViewColumn))
                        Destino.Columns(Destino.Columns.Count - 1).ValueType = col.ValueType
                    Next

                    For Each Row As DataGridViewRow In Origen.Rows
                        ' The source placeholder is skipped. The new grid creates its own
                        ' placeholder when AllowUserToAddRows is True.
                        If Row.IsNewRow Then Continue For
                        ' Rows are added in source order, and the only row skipped is the last
                        ' one. Rows.Add inserts before the new grid's placeholder, so Row.Index
                        ' from the original also addresses the same row in Destino.
                        Destino.Rows.Add(CType(Row.Clone, DataGridViewRow))
                        For i As Integer = 0 To Origen.Columns.Count - 1
                            Destino(i, Row.Index).Value = Origen(i, Row.Index).Value
                        Next
                    Next

                    ' Reassigning the ByRef argument makes the caller's variable refer to the
                    ' copy. It becomes the only reference the caller keeps.
                    Origen = Destino
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Desvincula un DataGridView: crea una instancia del mismo e importa todo su contenido en esta
            ''' </summary>
            ''' <returns>False si ocurre algún error</returns>
            Public Function Desvincular() As Boolean
                ' _dataGr is passed ByRef, so on success this instance works on the new unbound
                ' grid from then on.
                Return __Desvincular(_dataGr)
            End Function
            ''' <summary>
            ''' Same procedure as the StrGridView overload, but for a plain DataGridView: copy
            ''' layout and flags, clone columns and rows, copy values cell by cell, then swap the
            ''' caller's reference.
            ''' </summary>
            Public Shared Function __Desvincular(ByRef Origen As DataGridView) As Boolean
                Try
                    Dim Destino As New DataGridView

                    Destino.Parent = Origen.Parent
                    Destino.Location = Origen.Location
                    Destino.Size = Origen.Size
                    Destino.Visible = True
                    Origen.Visible = False

                    Destino.Anchor = Origen.Anchor
                    Destino.Dock = Origen.Dock

                    Destino.ReadOnly = Origen.ReadOnly
                    Destino.AllowUserToAddRows = Origen.AllowUserToAddRows
                    Destino.AllowUserToDeleteRows = Origen.AllowUserToDeleteRows
                    Destino.RowHeadersVisible = Origen.RowHeadersVisible
                    Destino.AllowUserToResizeRows = Origen.AllowUserToResizeRows
                    Destino.AllowUserToResizeColumns = Origen.AllowUserToResizeColumns

                    Destino.Rows.Clear()
                    Destino.Columns.Clear()
                    For Each col As DataGridViewColumn In Origen.Columns
                        Destino.Columns.Add(CType(col.Clone, DataGridViewColumn))
                        Destino.Columns(Destino.Columns.Count - 1).ValueType = col.ValueType
                    Next

                    For Each Row As DataGridViewRow In Origen.Rows
                        If Row.IsNewRow Then Continue For
                        Destino.Rows.Add(CType(Row.Clone, DataGridViewRow))
                        For i As Integer = 0 To Origen.Columns.Count - 1
                            Destino(i, Row.Index).Value = Origen(i, Row.Index).Value
                        Next
                    Next

                    Origen = Destino
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function


            Partial Public Class __Eventos

                ' Parámetros.
                Private _DataGr As DataGridView

                ''' <summary>
                ''' Declared WithEvents so that Handles clauses can attach to the grid's text box
                ''' editing control.
                ''' </summary>
                Private WithEvents cellTextBox As System.Windows.Forms.DataGridViewTextBoxEditingControl
                Public Property columnaEditarInicial As Integer
                Public Property columnaEditarFinal As Integer
                ''' <summary>
                ''' These fields are private, so only __Eventos can set them. Outside code reads
                ''' them through CeldaEditadaFila and CeldaEditadaColumna.
                ''' </summary>
                Private _CeldaEditadaFila As Integer
                Private _CeldaEditadaColumna As Integer
                Private _enterEnEdicion As Boolean
                Public Property saltarColumnasNoEditables As Boolean

                ''' <summary>
                ''' __Eventos is nested but is not an instance of __DataGr, so it cannot see the
                ''' outer _dataGr. It must be given its own grid through this property.
                ''' </summary>
                Public Property ControlDataGridView() As DataGridView
                    Get
                        Return _DataGr
                    End Get
                    Set(ByVal value As DataGridView)
                        _DataGr = value
                    End Set
                End Property

                Public ReadOnly Property CeldaEditadaFila() As Integer
                    Get
                        Return _CeldaEditadaFila
                    End Get
                End Property

                Public ReadOnly Property CeldaEditadaColumna() As Integer
                    Get
                        Return _CeldaEditadaColumna
                    End Get
                End Property

            End Class


        End Class

    End Class


End Class
