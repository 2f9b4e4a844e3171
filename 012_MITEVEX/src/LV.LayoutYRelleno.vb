' Saves and restores a ListView's appearance and column layout as a two-column Property/Value
' table written as XML, sorts its items by column, and fills it from a DataTable, DataView or
' IDataReader with optional per-column formats and totals. LayoutGuardar and LayoutLeer share one
' row format and one file location, both derived from LayoutIdentificador and ArchivoLayout, so a
' layout saved under a given Nombre is read back only with the same Nombre. RellenaLV clears the
' control, builds headers through PonEncabezamientosDT and then hands off to RellenaFilas, which
' in turn calls SumarColumnas to append a totals row. The formatting helpers turn the sparse
' PropiedadesColumnas array into dense arrays indexed by column number.
Imports TallaVik

Partial Public Class Form
    Partial Public Class Control
        Partial Public Class LV
            ''' <summary>
            ''' Index of the column sorted last by Ordenar. Being Shared, it is common to every
            ''' ListView that uses Ordenar, not kept per control.
            ''' </summary>
            Private Shared _colLastSorted As Integer
            ''' <summary>
            ''' Direction flag passed to LvItemComparer. Ordenar flips it when the same column is
            ''' sorted twice in a row, and it is shared across all controls in the same way as
            ''' _colLastSorted.
            ''' </summary>
            Private Shared _asc As Boolean

            ''' <summary>
            ''' Lee el layout de un LV.
            ''' El layout es la estructura de tamaño y orden de las columnas actualmente en el control y que puede guardarse en un archivo XML para reestablecerse posteriormente.
            ''' </summary>
            ''' <param name="ListV">Control LV del que se va a leer el layout</param>
            ''' <param name="Nombre">Nombre alternativo para el Layout. Si en una pantalla se usa más de un LV, es conveniente etiquetar cada uno de ellos con un Nombre que se guarda en el layout</param>
            ''' <param name="Archivo">Devuelve el archivo del que se ha leído el layout</param>
            ''' <remarks>El layout se guarda en la carpeta de datos del usuario</remarks>
            Public Shared Function LayoutLeer(ByRef ListV As ListView, Optional Nombre As String = "",
                                              Optional ByRef Archivo As String = "") As Boolean
                ' Any failure while reading, parsing or applying the file is reported through
                ' Util.MostrarError and turns into a False result. A missing file is not an error:
                ' the control is simply refreshed and True is returned.
                Try
                    Dim stId As String = LayoutIdentificador(ListV, Nombre)
                    Archivo = ArchivoLayout(stId, "{UserProgramData}")
                    If System.IO.File.Exists(Archivo) Then
                        Dim Txt As String = EVROLIN.Sistema.Archivo.LeerTodo(Archivo)
                        Dim DT As DataTable = EVROLIN.Datos.XML.A_DataTable(Txt)
                        If DT IsNot Nothing Then
                            ' Only a table with exactly the two columns written by LayoutGuardar
                            ' is applied. Anything else leaves the control untouched but still
                            ' returns True.
                            If DT.Columns.Count = 2 Then
                                For Each R As DataRow In DT.Rows
                                    Dim stProp As String = R(0).ToString
                                    Select Case stProp
                                        ' Boolean values are stored as "1" or "0" by
                                        ' LayoutGuardar. BackColor and ForeColor rows exist only
                                        ' when they differed from the system defaults at save
                                        ' time, so their absence leaves the current colours as
                                        ' they are.
                                        Case "AllowColumnReorder" : ListV.AllowColumnReorder = R(1).ToString.A_Boolean
                                        Case "BackColor" : ListV.BackColor = EVROLIN.Dibujo.Colores.ColorPorNombre(R(1).ToString)
                                        Case "CheckBoxes" : ListV.CheckBoxes = R(1).ToString.A_Boolean
                                        Case "Enabled" : ListV.Enabled = R(1).ToString.A_Boolean
                                        ' Font, Margin, Name and View rows are recognised but
                                        ' deliberately left empty. Listing them here keeps them
                                        ' out of Case Else, so they are saved but never applied on
                                        ' reading.
                                        Case "Font.Name"
                                        Case "Font.Size"
                                        Case "Font.Bold"
                                        Case "ForeColor" : ListV.ForeColor = EVROLIN.Dibujo.Colores.ColorPorNombre(R(1).ToString)
                                        Case "FullRowSelect" : ListV.FullRowSelect = R(1).ToString.A_Boolean
                                        Case "GridLines" : ListV.GridLines = R(1).ToString.A_Boolean
                                        Case "HideSelection" : ListV.HideSelection = R(1).ToString.A_Boolean
                                        Case "HotTracking" : ListV.HotTracking = R(1).ToString.A_Boolean
                                        Case "HoverSelection" : ListV.HoverSelection = R(1).ToString.A_Boolean
                                        Case "Margin"
                                        Case "MultiSelect" : ListV.MultiSelect = R(1).ToString.A_Boolean
                                        Case "Name"
                                        Case "View"
                                        Case "Visible" : ListV.Visible = R(1).ToString.A_Boolean
                                        Case Else
                                            ' The length check guards the Substring(0, 7) call,
                                            ' which would throw on shorter names. Rows such as
                                            ' "Id" (2 characters) and "IdName" (6 characters) are
                                            ' skipped by it.
                                            If stProp.Length > 6 Then
                                                If stProp.Substring(0, 7) = "Column(" Then
                                                    stProp = stProp.Substring(7)
                                                    ' The index is read from the text after "Column(".
                                                    ' The Select below then compares what remains of
                                                    ' stProp against ".Width" and ".DisplayIndex". The
                                                    ' saved ".Index" and ".Name" rows match neither case
                                                    ' and are ignored.
                                                    Dim ColN As Integer = EVROLIN.Datos.VCad(stProp, ")")
                                                    Select Case stProp
                                                        ' ColN must exist in the current control. A layout
                                                        ' saved with more columns than the control now has
                                                        ' raises an exception, and LayoutLeer then returns
                                                        ' False after showing the error.
                                                        Case ".Width" : ListV.Columns(ColN).Width = A_Integer_O(R(1))
                                                        Case ".DisplayIndex" : ListV.Columns(ColN).DisplayIndex = A_Integer_O(R(1))
                                                    End Select
                                                End If
                                            End If
                                    End Select
                                Next
                            End If
                        End If
                    End If
                    ListV.Refresh()
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Guarda el layout de un LV.
            ''' El layout es la estructura de tamaño y orden de las columnas actualmente en el control y que puede guardarse en un archivo XML para reestablecerse posteriormente.
            ''' </summary>
            ''' <param name="ListV">Control LV del que se va a guardar el layout</param>
            ''' <param name="Archivo">Devuelve el archivo en que se ha guardado el layout</param>
            ''' <remarks>El layout se guarda en la carpeta de datos del usuario</remarks>
            Public Shared Function LayoutGuardar(ByRef ListV As ListView, Optional Nombre As String = "",
                                                 Optional ByRef Archivo As String = "") As Boolean
                Try
                    Dim stId As String = LayoutIdentificador(ListV, Nombre)
                    ' The table name is built from the identifier, so layouts of different
                    ' controls produce distinguishable XML. The first two rows record that
                    ' identifier and the caller's Nombre.
                    Dim NuevoD As New DataTable("LV_" & stId)
                    NuevoD.Columns.Add("Property")
                    NuevoD.Columns.Add("Value")
                    NuevoD.Rows.Add("Id", stId)
                    NuevoD.Rows.Add("IdName", Nombre)
                    With ListV
                        ' In Visual Basic CInt(True) is -1, so Math.Abs turns True into "1" and
                        ' False into "0". These are the values LayoutLeer converts back with
                        ' A_Boolean.
                        NuevoD.Rows.Add("AllowColumnReorder", Math.Abs(CInt(.AllowColumnReorder)).ToString)
                        ' Colours equal to the system Window and WindowText colours are not
                        ' written. This keeps default colours following the system theme when the
                        ' layout is later restored.
                        If .BackColor <> Color.FromKnownColor(KnownColor.Window) Then _
                                            NuevoD.Rows.Add("BackColor", EVROLIN.Dibujo.Colores.NombreColor(.BackColor))
                        NuevoD.Rows.Add("CheckBoxes", Math.Abs(CInt(.CheckBoxes)).ToString)
                        NuevoD.Rows.Add("Enabled", Math.Abs(CInt(.Enabled)).ToString)
                        NuevoD.Rows.Add("Font.Name", .Font.Name)
                        NuevoD.Rows.Add("Font.Size", .Font.Size.ToString)
                        NuevoD.Rows.Add("Font.Bold", Math.Abs(CInt(.Font.Bold)).ToString)
                        If .ForeColor <> Color.FromKnownColor(KnownColor.WindowText) Then _
                                            NuevoD.Rows.Add("ForeColor", EVROLIN.Dibujo.Colores.NombreColor(.ForeColor))
                        NuevoD.Rows.Add("FullRowSelect", Math.Abs(CInt(.FullRowSelect)).ToString)
                        NuevoD.Rows.Add("GridLines", Math.Abs(CInt(.GridLines)).ToString)
                        NuevoD.Rows.Add("HideSelection", Math.Abs(CInt(.HideSelection)).ToString)
                        NuevoD.Rows.Add("HotTracking", Math.Abs(CInt(.HotTracking)).ToString)
                        NuevoD.Rows.Add("HoverSelection", Math.Abs(CInt(.HoverSelection)).ToString)
                        NuevoD.Rows.Add("Margin", .Margin.ToString)
                        NuevoD.Rows.Add("MultiSelect", Math.Abs(CInt(.MultiSelect)).ToString)
                        NuevoD.Rows.Add("Name", .Name)
                        ' Only the five View members listed are written. A value outside them
                        ' would produce no View row.
                        Select Case .View
                            Case View.Details : NuevoD.Rows.Add("View", "Details")
                            Case View.LargeIcon : NuevoD.Rows.Add("View", "LargeIcon")
                            Case View.List : NuevoD.Rows.Add("View", "List")
                            Case View.SmallIcon : NuevoD.Rows.Add("View", "SmallIcon")
                            Case View.Tile : NuevoD.Rows.Add("View", "Tile")
                        End Select
                        NuevoD.Rows.Add("Visible", Math.Abs(CInt(.Visible)).ToString)

                        ' Four rows are written per column, keyed by the column's position in the
                        ' Columns collection. For example, a 120-pixel column at index 2 that is
                        ' shown first yields "Column(2).DisplayIndex" = "0" and "Column(2).Width"
                        ' = "120".
                        For IColumn As Integer = 0 To .Columns.Count - 1
                            With .Columns(IColumn)
                                NuevoD.Rows.Add("Column(" & IColumn.ToString & ").Index", .Index.ToString)
                                NuevoD.Rows.Add("Column(" & IColumn.ToString & ").DisplayIndex", Math.Abs(.DisplayIndex).ToString)
                                NuevoD.Rows.Add("Column(" & IColumn.ToString & ").Name", .Name)
                                NuevoD.Rows.Add("Column(" & IColumn.ToString & ").Width", .Width.ToString)
                            End With
                        Next
                    End With
                    ' The file path is computed only after the table is complete, from the same
                    ' identifier and folder token used by LayoutLeer. This is what lets a saved
                    ' layout be found again.
                    Archivo = ArchivoLayout(stId, "{UserProgramData}")
                    EVROLIN.Sistema.Archivo.GrabarTexto(Archivo, EVROLIN.Datos.XML.A_TextoXML(NuevoD, True), False)
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function


            Public Shared Function Ordenar(ByRef ListV As ListView, Columna As Integer, Optional EsNumerico As Boolean = False,
                                           Optional ForzarAscDesc_AD As String = "") As Boolean
                Try
                    ' "A" or "a" forces the flag to False and "D" or "d" forces it to True. Any
                    ' other value toggles the direction when Columna equals the last sorted
                    ' column, and resets it otherwise. Example: sorting column 2 sets False,
                    ' sorting column 2 again sets True, and then sorting column 3 sets False.
                    Select Case ForzarAscDesc_AD
                        Case "A", "a" : _asc = False
                        Case "D", "d" : _asc = True
                        Case Else : If _colLastSorted = Columna Then _asc = Not _asc Else _asc = False
                    End Select
                    ' The comparison type is chosen per column by
                    ' LvItemComparer.DimeTipoOrdenacion. EsNumerico is accepted but not consulted
                    ' here.
                    Dim Tipo As LvItemComparer.TipoOrdenacion = LvItemComparer.DimeTipoOrdenacion(ListV, Columna)
                    Dim OrdCl1 As New LvItemComparer(Columna, Tipo, _asc)
                    ' Assigning the comparer before calling Sort makes the control order its items
                    ' with it. The comparer also stays attached after this call.
                    ListV.ListViewItemSorter = OrdCl1
                    ListV.Sort()
                    ' The last sorted column is recorded only after a successful sort. If Sort
                    ' throws, _asc has already changed but _colLastSorted keeps its old value.
                    _colLastSorted = Columna
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Appends a blank separator row and a yellow, bold totals row to LV for every entry in
            ''' PropColumnas with Sumar set. It returns the totals item, or Nothing when
            ''' PropColumnas is Nothing or no column is summed.
            ''' </summary>
            Private Shared Function SumarColumnas(ByRef LV As ListView, PropColumnas As PropiedadesColumnas()) As ListViewItem
                Dim NCol As Integer
                Dim LIMed As ListViewItem
                Dim LISum As ListViewItem
                Dim HaySumas As Boolean
                Dim Media As Double
                Dim StMedia As String
                Dim Formato As String
                Dim P As Integer

                If PropColumnas Is Nothing Then Return Nothing
                NCol = LV.Columns.Count
                LIMed = New ListViewItem
                LISum = New ListViewItem
                ' Both items are padded with one empty subitem per ListView column. This is so
                ' that SubItems(.Columna) below can be written for any column number.
                For I As Integer = 0 To NCol - 1
                    LIMed.SubItems.Add("")
                    LISum.SubItems.Add("")
                Next

                HaySumas = False
                For P = 0 To PropColumnas.GetUpperBound(0)
                    With PropColumnas(P)
                        If .Sumar Then
                            HaySumas = True
                            ' SumaColumna supplies the column total. With no Formato, the default
                            ' pattern renders 1234.5 as "1,234.5", with separators taken from the
                            ' current culture.
                            Media = SumaColumna(LV, .Columna)
                            If .Formato = "" Then
                                StMedia = Format(Media, "#,###,##0.##")
                            Else
                                StMedia = Format(Media, .Formato)
                            End If
                            LISum.SubItems(.Columna).Text = StMedia
                        End If
                    End With
                Next

                ' Rows are added only when at least one column was summed. This keeps a table with
                ' no summed columns free of empty trailing rows.
                If HaySumas Then
                    LV.Items.Add(LIMed)
                    LISum.BackColor = Color.Yellow
                    LISum.Font = New Font(LISum.Font, FontStyle.Bold)
                    LV.Items.Add(LISum)
                    Return LISum
                Else
                    Return Nothing
                End If

            End Function

            Public Shared Function RellenaLV(ByRef LV As ListView, DV As DataView, Optional propColumnas As PropiedadesColumnas() = Nothing,
                                          Optional omitirEncabezamientos As Boolean = False, Optional NumeroFilas As Integer = 0,
                                          Optional mantenerRegistroActual As Boolean = False, Optional ultimaColumnaEnTag As Boolean = False) As Long
                Dim DT As DataTable
                ' DataView.ToTable creates a new DataTable holding the view's filtered and sorted
                ' rows. That table is then filled exactly like a plain DataTable.
                DT = DV.ToTable
                Return RellenaLV(LV, DT, propColumnas, omitirEncabezamientos, NumeroFilas, mantenerRegistroActual, ultimaColumnaEnTag)
            End Function
            Public Shared Function RellenaLV(ByRef LV As ListView, DT As DataTable, Optional propColumnas As PropiedadesColumnas() = Nothing,
                                          Optional omitirEncabezamientos As Boolean = False, Optional numeroFilas As Integer = 0,
                                          Optional mantenerRegistroActual As Boolean = False,
                                          Optional ultimaColumnaEnTag As Boolean = False) As Long
                'El último parámetro indica que la ultima columna del datatable es la que identifica el registro
                'y se deja en el tag del ListView
                Dim IRow As Long
                ' Index of the row selected before the refill. It is used to reselect a nearby row
                ' afterwards when mantenerRegistroActual is set.
                Dim IReg As Integer
                Dim EncabezamienttosRellenos As Boolean
                Try
                    If mantenerRegistroActual Then
                        If LV.SelectedItems.Count > 0 Then IReg = LV.SelectedItems(0).Index
                    End If
                    ' Items are cleared before the Nothing or empty check, so an empty source
                    ' still empties the control and returns 0.
                    LV.Items.Clear()
                    If DT Is Nothing OrElse DT.Columns.Count = 0 Then Return 0
                    LV.Cursor = Cursors.WaitCursor
                    LV.Refresh()
                    LV.BeginUpdate()
                    ' Headers can only be skipped when the control already has columns. Otherwise
                    ' they are built from the table regardless of the caller's request.
                    If omitirEncabezamientos Then If LV.Columns.Count = 0 Then omitirEncabezamientos = False
                    If omitirEncabezamientos Then
                        EncabezamienttosRellenos = True
                    Else
                        ' Rows are filled only if PonEncabezamientosDT reports at least one
                        ' header. If not, IRow stays 0 and the list is left empty.
                        If PonEncabezamientosDT(LV, DT, propColumnas, ultimaColumnaEnTag) > 0 Then EncabezamienttosRellenos = True
                    End If
                    If EncabezamienttosRellenos Then IRow = RellenaFilas(LV, DT, propColumnas, numeroFilas, ultimaColumnaEnTag)
                    If mantenerRegistroActual Then
                        ' The selection is restored only when the remembered index is above zero.
                        ' It is clamped to the new last row: a previous selection at index 10 with
                        ' 4 new rows selects index 3.
                        If IReg > 0 Then
                            If LV.Items.Count > 0 Then
                                If LV.Items.Count <= IReg Then IReg = LV.Items.Count - 1
                                LV.Items(IReg).Selected = True
                                LV.EnsureVisible(IReg)
                            End If
                        End If
                    End If
                    Return IRow
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return IRow
                Finally
                    ' The Finally block runs on every exit, including the early Return 0. It pairs
                    ' the BeginUpdate call and restores the cursor, and any error raised here is
                    ' swallowed so the original result or exception is preserved.
                    Try
                        LV.EndUpdate()
                        LV.Cursor = Cursors.Default
                    Catch
                    End Try
                End Try
            End Function

            ''' <summary>
            ''' Linear search returning the first PropiedadesColumnas entry whose Columna matches.
            ''' It returns Nothing when the array is Nothing or no entry matches.
            ''' </summary>
            Private Shared Function PropiedadesCol(PropColumnas As PropiedadesColumnas(), Columna As Integer) As PropiedadesColumnas
                If PropColumnas Is Nothing Then Return Nothing
                For I As Integer = 0 To PropColumnas.GetUpperBound(0)
                    If PropColumnas(I).Columna = Columna Then Return PropColumnas(I)
                Next
                Return Nothing
            End Function

            ''' <summary>
            ''' Turns the sparse property list into a width array with one slot per column. Columns
            ''' not mentioned stay 0, and entries whose Columna lies beyond the array are dropped.
            ''' </summary>
            Private Shared Function AnchosCol(PropColumnas As PropiedadesColumnas(), NColumnas As Integer) As Integer()
                Dim Anchos(NColumnas - 1) As Integer
                If PropColumnas IsNot Nothing Then
                    For I As Integer = 0 To PropColumnas.GetUpperBound(0)
                        With PropColumnas(I)
                            If Not (.Columna > Anchos.GetUpperBound(0)) Then Anchos(.Columna) = .Ancho
                        End With
                    Next
                End If
                Return Anchos
            End Function

            ''' <summary>
            ''' Builds a format array in the same way as AnchosCol. Unmentioned slots stay Nothing,
            ''' which Visual Basic treats as equal to "", so callers fall back to plain ToString for
            ''' those columns.
            ''' </summary>
            Private Shared Function FormatosCol(PropColumnas As PropiedadesColumnas(), NColumnas As Integer) As String()
                Dim Formatos(NColumnas - 1) As String
                If PropColumnas IsNot Nothing Then
                    For I As Integer = 0 To PropColumnas.GetUpperBound(0)
                        With PropColumnas(I)
                            If Not (.Columna > Formatos.GetUpperBound(0)) Then Formatos(.Columna) = .Formato
                        End With
                    Next
                End If
                Return Formatos
            End Function

            ''' <summary>
            ''' Builds a per-column text array with the same indexing and out-of-range rules as
            ''' AnchosCol and FormatosCol.
            ''' </summary>
            Private Shared Function TextosCol(PropColumnas As PropiedadesColumnas(), NColumnas As Integer) As String()
                Dim Textos(NColumnas - 1) As String
                If PropColumnas IsNot Nothing Then
                    For I As Integer = 0 To PropColumnas.GetUpperBound(0)
                        With PropColumnas(I)
                            If Not (.Columna > Textos.GetUpperBound(0)) Then Textos(.Columna) = .Texto
                        End With
                    Next
                End If
                Return Textos
            End Function

            Public Function LV_RellenaFilas(ByRef LV As ListView, ByRef DataReader As IDataReader, PropColumnas As PropiedadesColumnas(),
                                            Optional NumeroFilas As Integer = 0, Optional UltimaColumnaEnTag As Boolean = False) As Long
                'El último parámetro indica que la ultima columna del DataReader es la columna a grabar en el tag
                Dim LVCol As Integer = LV.Columns.Count
                ' Number of items added. It is returned on success and also caps the loop when
                ' NumeroFilas is positive.
                Dim NFilasRell As Long
                Dim ICol As Integer
                Try
                    ' Formats are sized to the ListView's column count, because only that many
                    ' reader fields are displayed.
                    Dim Formatos() As String = FormatosCol(PropColumnas, LVCol)
                    While DataReader.Read()
                        Dim LIItem As New ListViewItem
                        Dim Texto As String
                        ' The first field becomes the item text. Each later field up to the last
                        ' ListView column becomes a subitem, so the control needs its columns
                        ' before this is called.
                        If Formatos(0) = "" Then
                            Texto = DataReader(0).ToString
                        Else
                            Texto = Format(DataReader(0), Formatos(0))
                        End If
                        LIItem.Text = Texto
                        For ICol = 1 To LVCol - 1
                            ' A DBNull value, a failing Format call or a missing field yields an
                            ' empty cell instead of aborting the whole fill.
                            Try
                                If IsDBNull(DataReader(ICol)) Then
                                    Texto = ""
                                Else
                                    If Formatos(ICol) = "" Then
                                        Texto = DataReader(ICol).ToString
                                    Else
                                        Texto = Format(DataReader(ICol), Formatos(ICol))
                                    End If
                                End If
                            Catch
                                Texto = ""
                            End Try
                            LIItem.SubItems.Add(Texto)
                        Next
                        ' The tag comes from the reader field just past the displayed columns.
                        ' With 3 ListView columns that is field 3, the fourth field.
                        If UltimaColumnaEnTag Then LIItem.Tag = DataReader(LVCol).ToString
                        LV.Items.Add(LIItem)
                        NFilasRell += 1
                        If NumeroFilas > 0 AndAlso NFilasRell >= NumeroFilas Then Exit While
                    End While

                    ' Totals are appended after all data rows. MediasColumnas runs only when
                    ' SumarColumnas actually added a totals row.
                    If SumarColumnas(LV, PropColumnas) IsNot Nothing Then MediasColumnas(LV, PropColumnas, "")

                    Return NFilasRell
                Catch ex As Exception
                    ' The message includes the ListView column count and the last column index
                    ' reached. On failure this overload returns 0, even if some rows were already
                    ' added.
                    Util.MostrarError(ex, "Error rellenando filas" & vbNewLine & " Columnas: " & LVCol & " Actual: " & ICol)
                    Return 0
                End Try
            End Function

            Public Shared Function RellenaFilas(ByRef LV As ListView, ByRef DV As DataView, Optional PropColumnas As PropiedadesColumnas() = Nothing,
                                        Optional NumeroFilas As Integer = 0, Optional UltimaColumnaEnTag As Boolean = False) As Long
                Dim DT As DataTable
                ' DataView.ToTable creates a new DataTable holding the view's filtered and sorted
                ' rows, which is then filled by the DataTable overload.
                DT = DV.ToTable
                Return RellenaFilas(LV, DT, PropColumnas, NumeroFilas, UltimaColumnaEnTag)
            End Function
            Public Shared Function RellenaFilas(ByRef LV As ListView, ByRef DT As DataTable, Optional PropColumnas As PropiedadesColumnas() = Nothing,
                                       Optional NumeroFilas As Integer = 0, Optional UltimaColumnaEnTag As Boolean = False) As Long
                'El último parámetro indica que la ultima columna del DS/DAtatable es la columna a grabar en el tag (normalmente contiene la clave primaria)
                Dim LVCol As Integer
                Dim Texto As String
                Dim LIItem As ListViewItem
                Dim NFilasRell As Long
                Dim Formatos() As String

                LVCol = LV.Columns.Count
                ' Without ListView columns there is nowhere to place cells, so nothing is added
                ' and 0 is returned.
                If LVCol <= 0 Then Return 0
                Try
                    ' Formats are indexed by DataTable column here. As a result, a format for a
                    ' hidden trailing column, such as the tag column, is harmless.
                    Formatos = FormatosCol(PropColumnas, DT.Columns.Count)
                    ' Rows are taken in table order. With NumeroFilas = 50 and 200 rows, the loop
                    ' stops after the 50th item is added.
                    For IRow As Integer = 0 To DT.Rows.Count - 1
                        With DT.Rows(IRow)
                            LIItem = New ListViewItem
                            If Formatos(0) = "" Then
                                Texto = .Item(0).ToString
                            Else
                                Texto = Format(.Item(0), Formatos(0))
                            End If
                            LIItem.Text = Texto
                            For ICol As Integer = 1 To LVCol - 1
                                ' A per-cell Try turns DBNull values, format errors or a table
                                ' narrower than the ListView into empty subitems. The row is still
                                ' added.
                                Try
                                    If IsDBNull(.Item(ICol)) Then
                                        Texto = ""
                                    Else
                                        If Formatos(ICol) = "" Then
                                            Texto = .Item(ICol).ToString
                                        Else
                                            Texto = Format(.Item(ICol), Formatos(ICol))
                                        End If
                                    End If
                                Catch
                                    Texto = ""
                                End Try
                                LIItem.SubItems.Add(Texto)
                            Next
                            ' The column right after the displayed ones supplies the tag. For
                            ' example, with 3 ListView columns and a 4-column table, column 3,
                            ' which the original note says usually holds the primary key, is
                            ' stored as a string.
                            If UltimaColumnaEnTag Then
                                LIItem.Tag = .Item(LVCol).ToString
                            End If
                            LV.Items.Add(LIItem)
                            NFilasRell += 1
                            If NumeroFilas > 0 AndAlso NFilasRell >= NumeroFilas Then Exit For
                        End With
                    Next

                    ' Totals are appended once, after the data rows. The totals row is not counted
                    ' in the returned number.
                    If SumarColumnas(LV, PropColumnas) IsNot Nothing Then MediasColumnas(LV, PropColumnas, "")

                    Return NFilasRell
                Catch ex As Exception
                    ' Unlike LV_RellenaFilas, this overload returns the rows added before the
                    ' error, so callers still learn how many items were filled.
                    Util.MostrarError(ex, "Error rellenando filas" & vbNewLine & "Registro:" & NFilasRell & " Columnas: " & LVCol)
                    Return NFilasRell
                End Try
            End Function


        End Class
    End Class
End Class
