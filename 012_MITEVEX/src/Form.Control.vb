' Builds Windows Forms ListView headers from either a reader schema table or a DataTable, choosing
' alignment and width from each column's data type and from optional per-column properties, then
' fills rows from an IDataReader with optional per-column formats. After filling, the last item
' can receive averages computed as the quotient of two other cells of that same item. The headers
' must be built before RellenaFilas runs, because the fill sizes each item to the ListView's
' current column count and, with UltimaColumnaEnTag, relies on the header step having left out the
' last field. A context menu class wires copy, selection, search and print entries to the
' enclosing class's shared helpers for the ListView it was opened on. A comparer helper infers
' whether a column sorts as number, date or text from its alignment and first items, and failures
' inside the Try blocks are reported through Util.MostrarError and turned into a False, 0 or
' default result.
Imports TallaVik

Partial Public Class Form

    Partial Public Class Control

        Partial Public Class LV
#Region "Medias columnas"
            ''' <summary>
            ''' Writes averages into the last item of the ListView for each column property with
            ''' CalcularMedia set, dividing the value in that item's MediaColumnaNumerador cell by
            ''' the value in its MediaColumnaDenominador cell. Returns True when done or when
            ''' PropColumnas is Nothing, and False after reporting an error.
            ''' </summary>
            Private Shared Function MediasColumnas(ByRef LV As System.Windows.Forms.ListView, PropColumnas() As PropiedadesColumnas, Optional ByRef RespError As String = "") As Boolean
                Try
                    Dim t As Integer = 0

                    If PropColumnas IsNot Nothing Then
                        ' With no items the index is -1, so this throws; the Catch reports it and
                        ' the function returns False.
                        Dim UltimaFila As System.Windows.Forms.ListViewItem = LV.Items.Item(LV.Items.Count - 1)
                        Dim ii As Integer
                        For ii = 0 To PropColumnas.GetUpperBound(0) Step 1
                            With PropColumnas(ii)
                                If .CalcularMedia = True Then
                                    ' Both operands are read back from displayed cell text, so
                                    ' they depend on A_Double handling whatever Format or ToString
                                    ' wrote into those cells.
                                    Dim Numerador As Double = UltimaFila.SubItems(.MediaColumnaNumerador).Text.A_Double(False)
                                    Dim Denominador As Double = UltimaFila.SubItems(.MediaColumnaDenominador).Text.A_Double(False)
                                    ' A zero denominator skips the column and leaves its cell
                                    ' unchanged. Example: a numerator cell of 10 and a denominator
                                    ' cell of 4 give 2.5, shown as "2.5" with the default pattern
                                    ' and the current culture's decimal separator.
                                    If Denominador <> 0 Then
                                        Dim Media As Double = Numerador / Denominador
                                        Dim Formato As String = .Formato
                                        If Formato <> "" Then
                                            ' The column's own Formato takes precedence; an empty
                                            ' Formato falls back to the default grouping pattern
                                            ' below.
                                            UltimaFila.SubItems(.Columna).Text = Format(Media, Formato)
                                        Else
                                            ' This pattern groups thousands and keeps at most two
                                            ' decimals, so 1234.567 is shown as "1,234.57" in a
                                            ' culture with comma grouping and a period decimal
                                            ' point.
                                            UltimaFila.SubItems(.Columna).Text = Format(Media, "#,###,###,##0.##")
                                        End If
                                    End If
                                End If
                            End With
                        Next
                        LV.Items.Item(LV.Items.Count - 1) = UltimaFila
                    End If

                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

#End Region


#Region "Propiedades de las columnas"
#Region "Poner encabezamientos segun un schema"
            ''' <summary>
            ''' Poner encabezamientos en un ListView, eligiendo las columnas a aparecer por su tamano maximo en los datos
            ''' </summary>
            ''' <param name="DTSchema">Schemas de la tabla</param>
            ''' <param name="LV">The LV.</param>
            Public Shared Function PonEncabezamientos(ByRef LV As System.Windows.Forms.ListView, _
                                                            ByRef DTSchema As DataTable, _
                                                            Optional ByVal PropColumnas() As PropiedadesColumnas = Nothing, _
                                                            Optional ByVal UltimaColumnaEnTag As Boolean = False) As Long
                ' Clears items and columns, then adds one header per schema row that is not
                ' hidden, taking the name from ColumnName, the alignment from DataType and the
                ' width from ColumnSize or a per-type default, unless a width from AnchosCol
                ' replaces it. Returns the number of columns added, or 0 after an error.
                Try
                    Dim ColumnaActual As DataRow
                    Dim Alineamiento As System.Windows.Forms.HorizontalAlignment
                    Dim Anchura As Integer = 0
                    Dim PrimeraColumnaDatos As Boolean
                    Dim LongitudColumna As Integer
                    Dim Texto As String
                    Dim ColumnasAgregadas As Long
                    Dim i As Integer = 0
                    Dim ColumnasTotales As Integer = DTSchema.Rows.Count
                    ' AnchosColumnas is indexed by schema row position, hidden rows included, so
                    ' entry i belongs to the i-th schema row rather than to the i-th visible
                    ' column.
                    Dim AnchosColumnas As Integer() = AnchosCol(PropColumnas, ColumnasTotales)

                    i = 0
                    Anchura = 0
                    LV.Items.Clear()
                    LV.Columns.Clear()
                    For Each ColumnaActual In DTSchema.Rows
                        Dim EsTablaMaestra As Boolean = False
                        Try
                            ' A schema without an IsHidden column, or with a null value in it,
                            ' makes this read throw; the inner Catch then treats the row as
                            ' visible.
                            EsTablaMaestra = ColumnaActual.Item("IsHidden")
                        Catch exColumnNotFound As Exception
                            EsTablaMaestra = False
                        End Try
                        If Not EsTablaMaestra Then
                            Texto = ColumnaActual.Item("ColumnName").ToString
                            LongitudColumna = Texto.Length()
                            Select Case ColumnaActual.Item("DataType").ToString.ToUpper
                                Case "SYSTEM.STRING"
                                    Alineamiento = HorizontalAlignment.Left
                                    ' String columns take the larger of the name length and
                                    ' ColumnSize, capped at 25 characters, at 9.4 pixels per
                                    ' character. Example: "Nombre" with ColumnSize 50 gives 25 *
                                    ' 9.4 = 235; "Cod" with ColumnSize 5 gives 47, which the
                                    ' minimum below raises to 80.
                                    Dim LongitudFisica As Integer = ColumnaActual.Item("ColumnSize")
                                    If LongitudFisica > LongitudColumna Then LongitudColumna = LongitudFisica
                                    If LongitudColumna > 25 Then LongitudColumna = 25
                                    ' The Double product is rounded on conversion to Integer, so 7
                                    ' characters give 65.8 and become 66.
                                    Anchura = LongitudColumna * 9.4
                                Case "SYSTEM.BYTE", "SYSTEM.INT16", "SYSTEM.INT32", "SYSTEM.INT64", "SYSTEM.UINT16", "SYSTEM.UINT32", "SYSTEM.UINT64"
                                    Alineamiento = HorizontalAlignment.Right
                                    Anchura = 80
                                Case "SYSTEM.SINGLE", "SYSTEM.DOUBLE", "SYSTEM.DECIMAL"
                                    Alineamiento = HorizontalAlignment.Right
                                    Anchura = 100
                                Case "SYSTEM.DATETIME"
                                    Alineamiento = HorizontalAlignment.Left
                                    Anchura = 85
                                Case Else
                                    Alineamiento = HorizontalAlignment.Left
                                    Anchura = 100
                            End Select
                            ' Computed widths below 80 are raised to 80, so a string column only
                            ' becomes wider than an integer column from 9 characters on (9 * 9.4 =
                            ' 84.6, stored as 85).
                            If Anchura < 80 And Anchura <> -1 Then Anchura = 80
                            If AnchosColumnas IsNot Nothing Then
                                If AnchosColumnas.GetUpperBound(0) >= i Then
                                    ' A negative configured width hides the column with width 0,
                                    ' zero keeps the computed width, and a positive value replaces
                                    ' it, even below the 80 minimum.
                                    If AnchosColumnas(i) < 0 Then
                                        Anchura = 0
                                    ElseIf AnchosColumnas(i) = 0 Then
                                        'Incalculable
                                    Else
                                        Anchura = AnchosColumnas(i)
                                    End If
                                End If
                            End If
                            ' PrimeraColumnaDatos stays False until the first visible column is
                            ' added, so that column is always left aligned whatever its type, and
                            ' DimeTipoOrdenacion never classes it as Numero when headers come from
                            ' here.
                            If PrimeraColumnaDatos = False Then Alineamiento = HorizontalAlignment.Left
                            If UltimaColumnaEnTag Then
                                ' With UltimaColumnaEnTag, adding stops once the count reaches the
                                ' schema row count minus one, so with no hidden rows the last
                                ' field gets no header and RellenaFilas can store it in the item
                                ' Tag instead. Example: 4 schema rows give 3 headers.
                                If Not ColumnasAgregadas >= (DTSchema.Rows.Count - 1) Then
                                    LV.Columns.Add(Texto, Anchura, Alineamiento)
                                    ColumnasAgregadas += 1
                                End If
                            Else
                                LV.Columns.Add(Texto, Anchura, Alineamiento)
                                ColumnasAgregadas += 1
                            End If
                            PrimeraColumnaDatos = True
                        End If
                        i += 1
                    Next
                    ' With exactly two columns and no configured widths both are widened, e.g. 80
                    ' and 100 become 120 and 200.
                    If LV.Columns.Count = 2 And AnchosColumnas Is Nothing Then
                        LV.Columns(0).Width = LV.Columns(0).Width * 1.5
                        LV.Columns(1).Width = LV.Columns(1).Width * 2
                    End If
                    Return ColumnasAgregadas
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return 0
                End Try
            End Function
#End Region

#Region "Poner encabezamientos segun un DataTable"
            ''' <summary>
            ''' Poner encabezamientos en un ListView, eligiendo las columnas a aparecer por su tamano maximo en los datos
            ''' </summary>
            ''' <param name="DT">DataTable</param>
            Public Shared Function PonEncabezamientosDT(ByRef LV As System.Windows.Forms.ListView, _
                                                        ByRef DT As DataTable, _
                                                        Optional ByVal PropColumnas() As PropiedadesColumnas = Nothing, _
                                                        Optional ByVal UltimaColumnaEnTag As Boolean = False) As Long
                ' Applies the same header rules as PonEncabezamientos, but takes names, types and
                ' MaxLength from the DataTable's own columns and lets a non-empty text from
                ' TextosCol replace the header name. Returns the number of columns added, or 0
                ' after an error.
                Try
                    Dim Alineamiento As System.Windows.Forms.HorizontalAlignment
                    Dim Anchura As Integer = 0
                    Dim PrimeraColumnaDatos As Boolean
                    Dim LongitudColumna As Integer
                    Dim Texto As String
                    Dim ColumnasAgregadas As Long
                    Dim Columna As Integer = 0
                    Dim TieneAnchuras As Boolean = False
                    Dim ColumnasTotales As Integer = DT.Columns.Count
                    Dim AnchosColumnas As Integer() = AnchosCol(PropColumnas, ColumnasTotales)
                    Dim TextosColumnas As String() = TextosCol(PropColumnas, ColumnasTotales)

                    ' AnchosColumnas and TextosColumnas are indexed directly for every column here
                    ' and below, so each must hold at least ColumnasTotales entries; a shorter
                    ' array or Nothing throws and the method returns 0.
                    For Ncolumna As Integer = 0 To ColumnasTotales - 1
                        ' TieneAnchuras becomes True when any column has a nonzero configured
                        ' width, negative (hidden) ones included, and it alone decides the
                        ' two-column widening at the end.
                        If AnchosColumnas(Ncolumna) <> 0 Then TieneAnchuras = True
                    Next

                    Columna = 0
                    Anchura = 0
                    LV.Items.Clear()
                    LV.Columns.Clear()

                    For Each ColConDatos As DataColumn In DT.Columns
                        Texto = ColConDatos.ColumnName
                        ' The override text also sets the length used for string widths, so a long
                        ' caption widens its column up to the 25-character cap.
                        If TextosColumnas(Columna) <> "" Then Texto = TextosColumnas(Columna)
                        LongitudColumna = Texto.Length()
                        Select Case ColConDatos.DataType.ToString.ToUpper
                            Case "SYSTEM.STRING"
                                Alineamiento = HorizontalAlignment.Left
                                ' MaxLength is -1 when the DataTable sets no limit, and then the
                                ' header length alone decides the width, e.g. "Descripcion" gives
                                ' 11 * 9.4 = 103.4, stored as 103.
                                Dim LongitudFisica As Integer = ColConDatos.MaxLength
                                If LongitudFisica > LongitudColumna Then LongitudColumna = LongitudFisica
                                If LongitudColumna > 25 Then LongitudColumna = 25
                                Anchura = LongitudColumna * 9.4
                            Case "SYSTEM.BYTE", "SYSTEM.INT16", "SYSTEM.INT32", "SYSTEM.INT64", "SYSTEM.UINT16", "SYSTEM.UINT32", "SYSTEM.UINT64"
                                Alineamiento = HorizontalAlignment.Right
                                Anchura = 80
                            Case "SYSTEM.SINGLE", "SYSTEM.DOUBLE", "SYSTEM.DECIMAL"
                                Alineamiento = HorizontalAlignment.Right
                                Anchura = 100
                            Case "SYSTEM.DATETIME"
                                Alineamiento = HorizontalAlignment.Left
                                Anchura = 85
                            Case Else
                                Alineamiento = HorizontalAlignment.Left
                                Anchura = 100
                        End Select
                        If Anchura < 80 And Anchura <> -1 Then Anchura = 80
                        If AnchosColumnas IsNot Nothing Then
                            If AnchosColumnas.GetUpperBound(0) >= Columna Then
                                If AnchosColumnas(Columna) < 0 Then
                                    Anchura = 0
                                ElseIf AnchosColumnas(Columna) = 0 Then
                                    'Incalculable
                                Else
                                    Anchura = AnchosColumnas(Columna)
                                End If
                            End If
                        End If
                        If PrimeraColumnaDatos = False Then Alineamiento = HorizontalAlignment.Left
                        If UltimaColumnaEnTag Then
                            ' Every DataTable column counts toward this limit, so with
                            ' UltimaColumnaEnTag the last column never gets a header; 5 columns
                            ' give 4 headers.
                            If Not ColumnasAgregadas >= (DT.Columns.Count - 1) Then
                                LV.Columns.Add(Texto, Anchura, Alineamiento)
                                ColumnasAgregadas += 1
                            End If
                        Else
                            LV.Columns.Add(Texto, Anchura, Alineamiento)
                            ColumnasAgregadas += 1
                        End If
                        PrimeraColumnaDatos = True
                        Columna += 1
                    Next

                    If LV.Columns.Count = 2 And TieneAnchuras = False Then
                        LV.Columns(0).Width = LV.Columns(0).Width * 1.5
                        LV.Columns(1).Width = LV.Columns(1).Width * 2
                    End If
                    Return ColumnasAgregadas
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return 0
                End Try
            End Function
#End Region

#Region "Rellenar filas"
            ''' <summary>
            ''' Rellena las filas de un ListView a partir de un IDataReader
            ''' </summary>
            ''' <param name="DataReader">Datos para rellenar</param>
            ''' <param name="PropColumnas">Optional. Listado de propiedades de las columnas FechaHora, etc</param>
            Public Shared Function RellenaFilas(ByRef LV As System.Windows.Forms.ListView, _
                                                ByRef DataReader As IDataReader, _
                                                Optional ByVal PropColumnas() As PropiedadesColumnas = Nothing, _
                                                Optional ByVal NumeroFilas As Integer = 0, _
                                                Optional ByVal UltimaColumnaEnTag As Boolean = False) As Long
                ' Only the first NumColumnasQuery fields are shown, the smaller of the header
                ' count and the field count, so extra fields are ignored and missing ones are left
                ' blank.
                Dim NumColumnasLV As Integer = LV.Columns.Count
                Dim NumColumnasQuery As Integer = Math.Min(NumColumnasLV, DataReader.FieldCount)
                Dim i As Integer
                Dim Texto As String

                Dim CopiaFilas As Long
                Try

                    ' FormatosColumnas is indexed from 0 up to NumColumnasQuery - 1, so
                    ' FormatosCol must return at least that many entries.
                    Dim FormatosColumnas() As String = FormatosCol(PropColumnas, NumColumnasLV)

                    While DataReader.Read()

                        Dim NuevoRegistro As New System.Windows.Forms.ListViewItem
                        ' The first cell is formatted only when it has a format and is not null; a
                        ' null value goes through ToString, which gives an empty string for
                        ' DBNull.
                        If FormatosColumnas(0) = "" OrElse IsDBNull(DataReader.Item(0)) Then
                            Texto = DataReader.Item(0).ToString()
                        Else
                            Texto = Format(DataReader.Item(0), FormatosColumnas(0))
                        End If
                        NuevoRegistro.Text = Texto

                        ' Each later cell has its own Try, so a value that Format or ToString
                        ' cannot handle becomes an empty cell instead of ending the fill.
                        For i = 1 To NumColumnasQuery - 1
                            Try
                                If IsDBNull(DataReader.Item(i)) Then
                                    Texto = ""
                                Else
                                    If FormatosColumnas(i) = "" Then
                                        Texto = DataReader.Item(i).ToString()
                                    Else
                                        Texto = Format(DataReader.Item(i), FormatosColumnas(i))
                                    End If
                                End If
                            Catch ex As Exception
                                Texto = ""
                            End Try
                            NuevoRegistro.SubItems.Add(Texto)
                        Next
                        ' Pads with empty subitems so that, given at least one column, each item
                        ' holds one cell per ListView column, which MediasColumnas and
                        ' DimeTipoOrdenacion index by column number.
                        For ii As Integer = NumColumnasQuery To NumColumnasLV - 1
                            NuevoRegistro.SubItems.Add("")
                        Next
                        'A la última columna (oculta) le ponemos la clave
                        If UltimaColumnaEnTag Then
                            ' The key is the field right after the shown ones: a 4-field reader
                            ' with the 3 headers left by UltimaColumnaEnTag fills cells from
                            ' fields 0 to 2 and stores field 3 as Tag text.
                            NuevoRegistro.Tag = DataReader.Item(NumColumnasQuery).ToString
                        End If
                        LV.Items.Add(NuevoRegistro)
                        CopiaFilas += 1
                        ' A NumeroFilas of 0 or less reads every row; a positive value stops right
                        ' after that many items were added, e.g. 50 stops after the 50th.
                        If NumeroFilas > 0 AndAlso (Not CopiaFilas < NumeroFilas) Then Exit While
                    End While
                    ' Averages are computed only when SumarColumnas returns something other than
                    ' Nothing, and they are written into the last item added.
                    If SumarColumnas(LV, PropColumnas) IsNot Nothing Then
                        MediasColumnas(LV, PropColumnas)
                    End If
                    Return CopiaFilas
                Catch ex As Exception
                    ' The message gives the shown column count and the last cell index reached, to
                    ' locate the field that failed.
                    Util.MostrarError(ex, "Error rellenando filas" & vbCrLf &
                                      " Columnas: " & NumColumnasQuery & " Actual: " & i)
                    Return 0
                End Try

            End Function
#End Region

#End Region

#Region "Menú copiar"
            ''' <summary>
            ''' Builds a context menu for one ListView and keeps it in LVTemp so the click handlers,
            ''' which receive only the menu item, know which list to act on. Each handler clears
            ''' LVTemp after running, so one shown menu serves one action and PopUpMenuCopiarListado
            ''' must run again before the next.
            ''' </summary>
            Private Class LV_MenuCopiar
                Private LVTemp As ListView

                ''' <summary>
                ''' Adds copy-all and copy-selection entries, select-all and clear-selection only
                ''' when the list allows multiple selection, then search and print, with separators
                ''' between groups, and passes the menu with X and Y to __Menu.__PopUp. Returns
                ''' False after reporting an error.
                ''' </summary>
                Public Function PopUpMenuCopiarListado(LV As ListView, X As Integer, Y As Integer) As Boolean
                    Try
                        Dim MenuPrincipal As New ToolStripMenuItem
                        ' Set before the menu is shown, since every handler reads it.
                        LVTemp = LV

                        '--Copiar--
                        Dim MenuCopia As New ToolStripMenuItem("Copiar listado completo")
                        MenuPrincipal.DropDownItems.Add(MenuCopia)
                        AddHandler MenuCopia.Click, AddressOf CopiaListaTotal

                        Dim MenuCopiaSeleccion As New ToolStripMenuItem("Copiar selección")
                        MenuPrincipal.DropDownItems.Add(MenuCopiaSeleccion)
                        AddHandler MenuCopiaSeleccion.Click, AddressOf CopiaListaSeleccion

                        If LV.MultiSelect Then
                            Dim Sep As New ToolStripSeparator
                            MenuPrincipal.DropDownItems.Add(Sep)
                            '--Seleccionar todo--
                            Dim MenuSeleccionarTodo As New ToolStripMenuItem("Seleccionar todo")
                            MenuPrincipal.DropDownItems.Add(MenuSeleccionarTodo)
                            AddHandler MenuSeleccionarTodo.Click, AddressOf SeleccionarTodo
                            '--Anular selección--
                            Dim MenuNoSeleccionarTodo As New ToolStripMenuItem("Anular selección")
                            MenuPrincipal.DropDownItems.Add(MenuNoSeleccionarTodo)
                            AddHandler MenuNoSeleccionarTodo.Click, AddressOf AnularSeleccion
                        End If

                        Dim Sep2 As New ToolStripSeparator
                        MenuPrincipal.DropDownItems.Add(Sep2)
                        '--Buscar--
                        Dim MenuBuscar As New ToolStripMenuItem("Buscar")
                        MenuPrincipal.DropDownItems.Add(MenuBuscar)
                        AddHandler MenuBuscar.Click, AddressOf Buscar

                        Dim Sep3 As New ToolStripSeparator
                        MenuPrincipal.DropDownItems.Add(Sep3)
                        '--Imprimir--
                        Dim MenuImprimir As New ToolStripMenuItem("Imprimir lista")
                        MenuPrincipal.DropDownItems.Add(MenuImprimir)
                        AddHandler MenuImprimir.Click, AddressOf ImprimirLista

                        __Menu.__PopUp(LV, MenuPrincipal, X, Y)
                        Return True
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                        Return False
                    End Try

                End Function

                ''' <summary>
                ''' Inside the handlers LV names the enclosing class with its shared helpers, not a
                ''' ListView; the whole-list and selection copies differ only in the third argument
                ''' given to Copiar.
                ''' </summary>
                Private Sub CopiaListaTotal(ByVal Sender As Object, ByVal e As EventArgs)
                    Try
                        LV.Copiar(LVTemp, True, False)
                        LVTemp = Nothing
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                    End Try
                End Sub
                Private Sub CopiaListaSeleccion(ByVal Sender As Object, ByVal e As EventArgs)
                    Try
                        LV.Copiar(LVTemp, True, True)
                        LVTemp = Nothing
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                    End Try
                End Sub
                '--Seleccionar todo--
                Private Sub SeleccionarTodo(ByVal Sender As Object, ByVal e As EventArgs)
                    Try
                        LV.SeleccionarTodo(LVTemp, False)
                        LVTemp = Nothing
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                    End Try
                End Sub
                '--Anular selección--
                Private Sub AnularSeleccion(ByVal Sender As Object, ByVal e As EventArgs)
                    Try
                        LV.AnularSeleccion(LVTemp)
                        LVTemp = Nothing
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                    End Try
                End Sub
                '--Buscar--
                Private Sub Buscar(ByVal Sender As Object, ByVal e As EventArgs)
                    Try
                        LV.BuscarTexto(LVTemp, False, "")
                        LVTemp = Nothing
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                    End Try
                End Sub
                '--Imprimir--
                Private Sub ImprimirLista(ByVal Sender As Object, ByVal e As EventArgs)
                    Try
                        LV.Imprimir(LVTemp, "", "", "", Nothing)
                        LVTemp = Nothing
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                    End Try
                End Sub

            End Class
#End Region


            Partial Public Class LvItemComparer
                Implements IComparer
#Region "Dime tipo Ordenacion"
                ''' <summary>
                ''' Mi tipo de ordenación según el contenido de la primera fila de la columna
                ''' </summary>
                ''' <param name="ListV">ListView</param>
                ''' <param name="Columna">Columna a comprobar</param>
                Public Shared Function DimeTipoOrdenacion(ByVal ListV As ListView, ByVal Columna As Integer) As TipoOrdenacion
                    ' Samples at most the first 20 items of the column. A right-aligned column is
                    ' Numero when every sampled non-empty cell is numeric, so an empty list or
                    ' all-empty cells also give Numero; any other column is Fecha only when every
                    ' sampled non-empty cell is a date and at least one is. Anything else, or an
                    ' error, gives Texto.
                    Try
                        Dim Ordenacion As TipoOrdenacion = TipoOrdenacion.Texto
                        Dim LimiteComprobación As Integer = Math.Min(20, ListV.Items.Count)
                        ' Alignment stands for data type here because the header methods
                        ' right-align only integer, Single, Double and Decimal columns.
                        Select Case ListV.Columns(Columna).TextAlign
                            Case HorizontalAlignment.Right
                                Dim EsNumerica As Boolean = True
                                Dim VecesQueAparece As Integer = 0
                                Dim Contenido As String
                                For i As Integer = 0 To LimiteComprobación - 1
                                    ' An index past the item's subitems throws rather than giving
                                    ' Nothing; the Catch reports it and Texto is returned.
                                    If ListV.Items(i).SubItems(Columna) IsNot Nothing Then
                                        Contenido = ListV.Items(i).SubItems(Columna).Text
                                        If Contenido Is Nothing OrElse IsNumeric(Contenido) OrElse Contenido = "" Then
                                            If IsNumeric(Contenido) Then VecesQueAparece += 1
                                        Else
                                            EsNumerica = False : Exit For
                                        End If
                                    End If
                                Next

                                If EsNumerica Then Ordenacion = TipoOrdenacion.Numero

                            Case Else
                                Dim EsFecha As Boolean = True
                                Dim VecesQueAparece As Integer = 0
                                Dim Contenido As String
                                For i As Integer = 0 To LimiteComprobación - 1
                                    If ListV.Items(i).SubItems(Columna) IsNot Nothing Then
                                        Contenido = ListV.Items(i).SubItems(Columna).Text
                                        If Contenido Is Nothing OrElse IsDate(Contenido) OrElse Contenido = "" Then
                                            If IsDate(Contenido) Then VecesQueAparece += 1
                                        Else
                                            EsFecha = False : Exit For
                                        End If
                                    End If
                                Next
                                ' Example: cells that are empty, a date and empty give Fecha; all
                                ' empty cells give Texto, and one non-date text among dates gives
                                ' Texto.
                                If EsFecha = True And VecesQueAparece > 0 Then Ordenacion = TipoOrdenacion.Fecha
                        End Select
                        Return Ordenacion
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                        Return TipoOrdenacion.Texto
                    End Try
                End Function
#End Region

                ''' <summary>
                ''' Stores the column index, the sort kind and the direction for the comparer to use
                ''' when comparing items; DimeTipoOrdenacion can supply the sort kind.
                ''' </summary>
                Public Sub New(ByVal column As Integer, _
                               ByVal Ordenacion As TipoOrdenacion, _
                               ByVal EsDescendente As Boolean)
                    Try
                        col = column
                        _EsDescendente = EsDescendente
                        _Ordenacion = Ordenacion
                    Catch ex As Exception
                        Util.MostrarError(ex, "")
                    End Try
                End Sub

            End Class
        End Class
    End Class
End Class
