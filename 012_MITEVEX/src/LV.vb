' Converts a WinForms ListView into a DataTable or delimited text, for every item or only the
' selected ones, and builds copy, export and print on top of that; it also selects, moves, sums
' and searches items and derives a per-list layout file path. A_DT and the DataTable overload of
' Seleccion are the two builders, and Copiar and ExportarArchivo pick one of them from a selection
' flag and pass the table on unchanged. Most methods catch any exception, hand it to MostrarError
' and return a neutral value such as Nothing, "", False or 0. BuscarTexto keeps its last search
' text in a shared field so that a later "find next" call reuses it. Right-click copying works by
' attaching the shared LV_MouseDown handler to a list.
Imports System.Data
Imports TallaVik
Partial Public Class Form
    Partial Public Class Control
        Partial Public Class LV
            ''' <summary>
            ''' Convierte en datatable
            ''' </summary>
            ''' <param name="ListV"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function A_DT(ByRef ListV As System.Windows.Forms.ListView) As System.Data.DataTable
                ' Each ListView column becomes a DataTable column named after the column's Name,
                ' with the header Text kept as its Caption, and each item becomes one row.
                Try
                    Dim columnas As Integer = ListV.Columns.Count
                    ' With no columns there is nothing to map, so the caller gets Nothing, the
                    ' same value as on an error; Copiar and ExportarArchivo pass that Nothing on
                    ' as is.
                    If columnas = 0 Then Return Nothing
                    Dim dt As New DataTable("LV")
                    For i As Integer = 0 To columnas - 1
                        ' Columns.Add(name) creates a String column; an empty Name gets an
                        ' automatic column name, and two columns with the same non-empty Name
                        ' throw, which ends in the Catch.
                        dt.Columns.Add(ListV.Columns(i).Name)
                        dt.Columns(i).Caption = ListV.Columns(i).Text
                    Next
                    ' One array serves every row: Rows.Add builds the new row from the array's
                    ' current values, so refilling it for the next item leaves earlier rows as
                    ' they were.
                    Dim regValues(columnas - 1) As Object  'los valores que se asignará a una nueva fila
                    For Each item As System.Windows.Forms.ListViewItem In ListV.Items
                        ' An item can have fewer subitems than the list has columns, so n guards
                        ' each index before it is read.
                        Dim n As Integer = item.SubItems.Count
                        For ii As Integer = 0 To columnas - 1
                            ' Example: with 3 columns and an item that has only its main text (n =
                            ' 1), column 0 gets that text and columns 1 and 2 get "".
                            If n >= (ii + 1) AndAlso Not item.SubItems(ii) Is Nothing Then
                                regValues(ii) = item.SubItems(ii).Text
                            Else
                                regValues(ii) = ""
                            End If
                        Next
                        dt.Rows.Add(regValues)
                    Next

                    'resultado
                    Return dt

                Catch ex As Exception
                    ' Any failure, such as a duplicate column name, yields Nothing instead of a
                    ' partial table.
                    MostrarError(ex, "")
                    Return Nothing
                End Try

            End Function

#Region "Selección"

            ''' <summary>
            ''' Retorna la cadena con los elementos separados
            ''' </summary>
            ''' <param name="ListV"></param>
            ''' <param name="separadorCampos"></param>
            ''' <param name="separadorFilas"></param>
            ''' <param name="numeroColumnas"></param>
            ''' <param name="avisarNoHaySeleccion"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function Seleccion(ByRef ListV As System.Windows.Forms.ListView, ByVal separadorCampos As String, ByVal separadorFilas As String, Optional ByVal numeroColumnas As Integer = 0, Optional ByVal avisarNoHaySeleccion As Boolean = False) As String
                Try

                    ' Builds one text line per selected item in SelectedItems order, with fields
                    ' joined by separadorCampos and lines joined by separadorFilas.
                    Dim resultado As String = ""
                    Dim algunoSeleccionado As Boolean = False
                    ' 0 means every column; a count larger than an item's subitems makes
                    ' SubItems(i) throw, and the Catch then returns "".
                    If numeroColumnas = 0 Then numeroColumnas = ListV.Columns.Count

                    For Each item As System.Windows.Forms.ListViewItem In ListV.SelectedItems

                        algunoSeleccionado = True
                        ' The row separator goes between lines, so the result never ends with one.
                        If resultado <> "" Then
                            resultado = resultado & separadorFilas
                        End If
                        Dim lineaItem As String = ""
                        For i As Integer = 0 To numeroColumnas - 1
                            If i > 0 Then lineaItem = lineaItem & separadorCampos
                            Dim textoCampo As String = item.SubItems(i).Text
                            ' Separator text inside a field is replaced so the output can be split
                            ' again. Example: with separadorCampos ";" the field "a;b" is written
                            ' as "a_b", and a row separator inside a field becomes "__".
                            If InStr(textoCampo, separadorCampos) > 0 Then textoCampo = textoCampo.Replace(separadorCampos, "_")
                            If InStr(textoCampo, separadorFilas) > 0 Then textoCampo = textoCampo.Replace(separadorFilas, "__")

                            lineaItem = lineaItem & textoCampo
                        Next
                        resultado = resultado & lineaItem
                    Next
                    ' The warning appears only when asked for and nothing was selected; the empty
                    ' string is returned either way.
                    If avisarNoHaySeleccion And Not algunoSeleccionado Then MsgBox("Seleccione el elemento en la lista")
                    Return resultado
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Cargar selección
            ''' </summary>
            ''' <param name="ListV"></param>
            ''' <param name="AvisarNoHaySeleccion"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function Seleccion(ByRef ListV As System.Windows.Forms.ListView, Optional ByVal AvisarNoHaySeleccion As Boolean = False) As System.Data.DataTable
                Try
                    ' Same mapping as A_DT but over SelectedItems only; with nothing selected it
                    ' returns Nothing, after a warning if AvisarNoHaySeleccion is set.
                    If ListV.SelectedItems.Count <= 0 Then
                        If AvisarNoHaySeleccion Then
                            MsgBox("Seleccione el elemento en la lista")
                        End If
                        Return Nothing
                    End If

                    Dim columnas As Integer = ListV.Columns.Count
                    If columnas = 0 Then Return Nothing


                    Dim dt As New DataTable("LvSeleccion")
                    For i As Integer = 0 To columnas - 1
                        dt.Columns.Add(ListV.Columns(i).Name)
                        dt.Columns(i).Caption = ListV.Columns(i).Text
                    Next
                    Dim regValues(columnas - 1) As Object  'los valores que se asignará a una nueva fila
                    For Each item As System.Windows.Forms.ListViewItem In ListV.SelectedItems
                        For ii As Integer = 0 To (columnas - 1)
                            ' Each selected item must have a subitem for every column; a shorter
                            ' item throws, and the Catch returns Nothing for the whole selection.
                            regValues(ii) = item.SubItems(ii).Text
                        Next
                        dt.Rows.Add(regValues)
                    Next

                    'resultado
                    Return dt

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' Copiar selección
            ''' </summary>
            ''' <param name="ListV"></param>
            ''' <param name="IncluirEncabezamiento"></param>
            ''' <param name="soloSeleccion">Indica si se copia todo el Listado o sólo los elementos seleccionados</param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function Copiar(ByRef ListV As System.Windows.Forms.ListView, Optional ByVal IncluirEncabezamiento As Boolean = True, Optional ByVal soloSeleccion As Boolean = False) As Boolean
                Try
                    Dim dt As DataTable
                    ' The selection path asks Seleccion to warn, so an empty selection shows the
                    ' message and leaves dt as Nothing.
                    If soloSeleccion Then
                        dt = Seleccion(ListV, True)
                    Else
                        dt = A_DT(ListV)
                    End If
                    ' dt can be Nothing here (no selection, no columns or an error), and the
                    ' Boolean result is CopiarTexto's.
                    Return CopiarTexto(dt, IncluirEncabezamiento)
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Anular selección
            ''' </summary>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function AnularSeleccion(ByRef ListV As System.Windows.Forms.ListView) As Boolean
                ' Clearing the selection is SeleccionarTodo with its flag set, which sets Selected
                ' to False on every item.
                Return SeleccionarTodo(ListV, True)
            End Function
            ''' <summary>
            ''' Seleccionar todos los elementos del listado
            ''' </summary>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function SeleccionarTodo(ByRef ListV As System.Windows.Forms.ListView, Optional ByVal AnularSeleccion As Boolean = False) As Boolean
                Try
                    ' status is the inverse of the flag: False selects every item, True deselects
                    ' every item.
                    Dim status As Boolean = Not AnularSeleccion
                    For Each item As System.Windows.Forms.ListViewItem In ListV.Items
                        item.Selected = status
                    Next
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Returns the main text (column 0) of the first selected item, or "" when nothing is
            ''' selected; AvisarFallo only controls the warning.
            ''' </summary>
            Public Shared Function SeleccionId(ByRef LV As System.Windows.Forms.ListView, Optional ByRef AvisarFallo As Boolean = False) As String
                Try
                    If LV.SelectedItems.Count > 0 Then Return LV.SelectedItems(0).Text
                    If AvisarFallo Then MsgBox("Seleccione el elemento en la lista")
                    Return ""
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                End Try
            End Function


            ''' <summary>
            ''' Moves one item up with "S" or down with "B" (in either case) and returns False when
            ''' it is already at that edge.
            ''' </summary>
            Public Shared Function MoverElemento(ByVal ListV As System.Windows.Forms.ListView, ByVal Index As Integer, ByVal SubirBajar_SB As String) As Boolean
                Try
                    SubirBajar_SB = SubirBajar_SB.ToUpper
                    ' Example with 5 items: Index 0 with "S", or Index 4 with "B", returns False
                    ' and leaves the list unchanged.
                    If Index <= 0 And SubirBajar_SB = "S" Then Return False
                    If Index >= (ListV.Items.Count - 1) And SubirBajar_SB = "B" Then Return False
                    Dim item As System.Windows.Forms.ListViewItem = ListV.Items(Index)
                    ' The item is removed before it is reinserted. Example: A,B,C,D with Index 1
                    ' and "B" becomes A,C,D, then inserting at 2 gives A,C,B,D. Any value other
                    ' than "S" takes the down branch.
                    ListV.Items(Index).Remove()
                    If SubirBajar_SB = "S" Then
                        ListV.Items.Insert(Index - 1, item)
                    Else
                        ListV.Items.Insert(Index + 1, item)
                    End If
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Adds the column text of every item after converting it with A_Double(False); an item
            ''' without that subitem throws, and the whole sum comes back as 0.
            ''' </summary>
            Public Shared Function SumaColumna(ByRef ListV As System.Windows.Forms.ListView, ByVal Columna As Integer) As Double
                Try
                    Dim res As Double = 0
                    For i As Integer = 0 To ListV.Items.Count - 1
                        Dim imp As Double = ListV.Items(i).SubItems(Columna).Text.A_Double(False)
                        res = res + imp
                    Next
                    Return res
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return 0
                End Try
            End Function

#End Region

#Region "Copiar/Imprimir"

            Public Shared Function PopUpMenu_CopiarListado(ByVal LV As System.Windows.Forms.ListView, X As Integer, Y As Integer) As Boolean
                Try
                    ' A new LV_MenuCopiar is created for each call and shown at X,Y, which come
                    ' from the MouseDown event and are relative to the list.
                    Dim mnu_ = New LV_MenuCopiar
                    mnu_.PopUpMenuCopiarListado(LV, X, Y)
                    mnu_ = Nothing
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Public Shared Function Evento_MouseDown_PopUpMenuCopiar(ByRef ListV As System.Windows.Forms.ListView) As Boolean
                Try
                    ' Each call attaches one more handler, so call it once per ListView; a second
                    ' call makes one right-click run LV_MouseDown twice.
                    AddHandler ListV.MouseDown, AddressOf LV_MouseDown
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Private Shared Sub LV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' sender is the ListView that raised MouseDown, so one shared handler serves
                    ' every list it is attached to.
                    PopUpMenu_CopiarListado(sender, e.X, e.Y)
                End If
            End Sub

            ''' <summary>
            ''' Imprimir ListView
            ''' </summary>
            ''' <param name="ListV"></param>
            ''' <param name="Titulo1"></param>
            ''' <param name="Titulo2"></param>
            ''' <param name="Titulo3"></param>
            ''' <param name="PSettings">No solicita petición si se da esta variable</param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function Imprimir(ByRef ListV As System.Windows.Forms.ListView, ByRef Titulo1 As String, Optional ByRef Titulo2 As String = "", Optional ByRef Titulo3 As String = "", Optional ByRef PSettings As System.Drawing.Printing.PrinterSettings = Nothing) As Boolean
                Try
                    Dim listado As New Impresora.Lista
                    ' The Boolean result is Imprimir_LV's; only an exception raised here turns
                    ' into False through the Catch.
                    Return listado.Imprimir_LV(ListV, Titulo1, Titulo2, Titulo3, PSettings)
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Shared by every ListView and kept between calls so that "find next" repeats the last
            ''' search; it is stored in upper case.
            ''' </summary>
            Private Shared _valorBuscado As String
            ''' <summary>
            ''' Selects and scrolls to the first item, from a start index on, whose main text or any
            ''' subitem contains the search text, ignoring case.
            ''' </summary>
            Public Shared Function BuscarTexto(ByRef LV As System.Windows.Forms.ListView, Optional ByVal BuscarSiguiente As Boolean = False, Optional TextoDado As String = "") As Boolean
                Try
                    Dim iniciarBucle As Integer
                    Dim Localizado As Boolean
                    Dim I, j As Integer
                    Dim Siguiente As Boolean = True
                    Dim LvItems2 As Integer = LV.Items.Count
                    If LvItems2 = 0 Then Return False
                    ' Case False handles a new search from the top; Case Siguiente is True, so it
                    ' handles "find next".
                    Select Case BuscarSiguiente
                        Case False
                            ' When no text is given, the user is prompted with the previous text
                            ' filled in; cancelling returns "", which stops the search at the
                            ' check below.
                            If TextoDado = "" Then _valorBuscado = InputBox("Cadena de caracteres a buscar:", , _valorBuscado)
                            iniciarBucle = 0

                        Case Siguiente
                            If LV.SelectedItems.Count > 0 Then
                                ' "Find next" starts just after the last selected item. Example:
                                ' with 10 items and item 3 selected it starts at 4, and with item
                                ' 9 selected the start is kept at 9, so that item is checked
                                ' again.
                                iniciarBucle = LV.SelectedItems(LV.SelectedItems.Count - 1).Index + 1
                                If iniciarBucle > LvItems2 - 1 Then iniciarBucle = LvItems2 - 1
                            Else
                                iniciarBucle = 0
                            End If
                    End Select
                    ' Text passed by the caller replaces both the prompt and the stored value.
                    If TextoDado <> "" Then _valorBuscado = TextoDado
                    If _valorBuscado = "" Then Return False
                    ' Upper-casing the stored value and each item text with UCase makes the match
                    ' case-insensitive.
                    _valorBuscado = _valorBuscado.ToUpper
                    For I = iniciarBucle To LV.Items.Count - 1
                        ' InStr returns the 1-based position, or 0 when not found, and any nonzero
                        ' value counts as True.
                        If InStr(UCase(LV.Items(I).Text), _valorBuscado) Then
                            Localizado = True
                        End If
                        If Not Localizado Then
                            ' Subitems start at 1 because index 0 is the item's own Text; an item
                            ' with fewer subitems than columns throws, and the Catch returns
                            ' False.
                            For j = 1 To LV.Columns.Count - 1
                                If InStr(UCase(LV.Items(I).SubItems(j).Text), _valorBuscado) Then
                                    Localizado = True
                                    Exit For
                                End If
                            Next
                        End If
                        If Localizado Then
                            ' Selecting the match makes it the last selected item, so the next
                            ' "find next" starts just after it.
                            LV.Items(I).Selected = True
                            LV.Items(I).EnsureVisible()
                            Exit For
                        End If
                    Next
                    If Not Localizado Then MsgBox("No encontrado")
                    ' True is returned even when nothing was found; False means an empty list,
                    ' empty search text or an error.
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

#End Region

#Region "ImportarExportar"

            ''' <summary>
            ''' Exportar archivo
            ''' </summary>
            ''' <param name="ListV"></param>
            ''' <param name="Archivo"></param>
            ''' <param name="SoloSeleccion"></param>
            ''' <param name="IncluirEncabezamiento"></param>
            ''' <param name="SeparadorCampos"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function ExportarArchivo(ByRef ListV As System.Windows.Forms.ListView, ByVal Archivo As String, Optional ByVal SoloSeleccion As Boolean = False, Optional ByVal IncluirEncabezamiento As Boolean = True, Optional ByVal SeparadorCampos As String = vbTab) As Boolean
                Try
                    Dim dt As DataTable
                    ' Chooses the table the same way Copiar does; the selection path warns and
                    ' yields Nothing when nothing is selected.
                    If SoloSeleccion Then
                        dt = Seleccion(ListV, True)
                    Else
                        dt = A_DT(ListV)
                    End If
                    ' The result is A_Archivo's, written with a tab between fields unless another
                    ' separator is given.
                    Return EVROLIN.Datos.A_Archivo(dt, Archivo, IncluirEncabezamiento, SeparadorCampos, Nothing)

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function


#End Region

#Region "Layout"

            ''' <summary>
            ''' Builds a key from the name (the control's Name when empty), the column count and
            ''' every column Name, then returns that string's hash code as text. Example: "lvA" with
            ''' columns "x" and "y" hashes "lvA-2xy".
            ''' </summary>
            Private Shared Function LayoutIdentificador(ByRef ListV As System.Windows.Forms.ListView, ByVal Nombre As String) As String
                Try
                    If Nombre = "" Then Nombre = ListV.Name
                    Dim value As String = Nombre
                    value = value & "-" & ListV.Columns.Count
                    For idx As Integer = 0 To ListV.Columns.Count - 1
                        value = value & ListV.Columns(idx).Name
                    Next idx
                    Return value.GetHashCode.ToString
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' Maps the placeholders "{ProgramData}", "{UserProgramData}", "{UserData}" and "" to
            ''' EVROLIN.Sistema.Carpeta folders; any other value is used as the folder path itself.
            ''' </summary>
            Private Shared Function ArchivoLayout(ByVal IdentificadorListado As String, Optional ByVal CarpetaLayouts As String = "{UserProgramData}") As String
                Try
                    If IdentificadorListado <> "" Then
                        Select Case CarpetaLayouts
                            Case "{ProgramData}" : CarpetaLayouts = EVROLIN.Sistema.Carpeta.datosPrograma(True)
                            Case "", "{UserProgramData}", "{UserData}" : CarpetaLayouts = EVROLIN.Sistema.Carpeta.datosUsuario(True)
                        End Select
                        ' Example: the identifier "123" gives "<folder>\LV_123.xml"; an empty
                        ' identifier or an error gives "".
                        Return CarpetaLayouts & "\" & "LV_" & IdentificadorListado & ".xml"
                    Else
                        Return ""
                    End If
                Catch
                    Return ""
                End Try
            End Function

#End Region

        End Class
    End Class
End Class
