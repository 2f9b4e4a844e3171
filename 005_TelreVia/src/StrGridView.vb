''' <summary>
''' Extends the grid with Enter-key navigation over editable cells, a right-click header menu for
''' copying the listing and hiding or showing columns, column layout saved to and restored from an
''' XML file, typed readers for cell values, and clipboard copy and paste. When
''' AlPulsarEnterDesplazarCursorHaciaAbajo is False, both ProcessDialogKey and OnKeyDown take over
''' Enter, using SiguienteCeldaEditable and PrimeraColumnaEditable to choose the next cell. The
''' per-column permission arrays are read by MostrarMenuColumna when it builds the menu and by the
''' "show all" handler. OnEditingControlShowing hooks each editing control so its text and key
''' events come back out as CellTextChanged and CellKeyDown. GuardarLayout writes and LeerLayout
''' reads the same file named by ArchivoLayout, so a grid with the same columns gets its earlier
''' widths, order, visibility and headers back.
''' </summary>
Public Class StrGridView
    Inherits DataGridView
    ''' <summary>
    ''' Raised on every change of the editing control's text, with the current cell's column and
    ''' row; sender is the editing control, not the grid.
    ''' </summary>
    Public Event CellTextChanged(sender As Object, e As DataGridViewCellEventArgs)
    ''' <summary>
    ''' Raised on each KeyDown of the editing control; handlers receive the same KeyEventArgs
    ''' instance that the editing control raised.
    ''' </summary>
    Public Event CellKeyDown(sender As Object, e As KeyEventArgs)

    ''' <summary>
    ''' Applied only to the columns that exist when the setter runs; columns added later keep their
    ''' own SortMode.
    ''' </summary>
    Private _Ordenacion As DataGridViewColumnSortMode
    ''' <summary>
    ''' Indexed by column model index, True means the column may not be shown again from the menu.
    ''' Nothing means every column is allowed, and an index past the upper bound also counts as
    ''' allowed.
    ''' </summary>
    Private _NoMostrarColumnas() As Boolean
    ''' <summary>
    ''' Same layout as _NoMostrarColumnas, but it blocks hiding. PermitirOcultarTodasColumnas resets
    ''' it to Nothing.
    ''' </summary>
    Private _NoOcultarColumnas() As Boolean

    ''' <summary>
    ''' If there is no current cell, reading its indexes throws, the exception is swallowed and no
    ''' event is raised.
    ''' </summary>
    Private Sub Dg_TextChanged(sender As Object, e As EventArgs)
        Try
            Dim celda = Me.CurrentCell
            RaiseEvent CellTextChanged(sender, New DataGridViewCellEventArgs(celda.ColumnIndex, celda.RowIndex))

            celda = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Exceptions thrown by CellKeyDown subscribers are swallowed here, because RaiseEvent calls
    ''' them synchronously inside the Try.
    ''' </summary>
    Private Sub Dg_KeyDown(sender As Object, e As KeyEventArgs)

        Try
            RaiseEvent CellKeyDown(sender, e)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the grid itself, typed as the base DataGridView. Pegar does all its grid access
    ''' through it.
    ''' </summary>
    Public ReadOnly Property DataGr As System.Windows.Forms.DataGridView
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' When False, Enter moves sideways as Tab does instead of down. It is checked in both
    ''' ProcessDialogKey (editing) and OnKeyDown.
    ''' </summary>
    Public Property AlPulsarEnterDesplazarCursorHaciaAbajo As Boolean

    ''' <summary>
    ''' When True, Enter with sideways movement lands on the next editable cell, found by
    ''' SiguienteCeldaEditable, instead of stopping on read-only ones.
    ''' </summary>
    Public Property SaltarCeldasDeSoloLectura As Boolean

    ''' <summary>
    ''' Only takes effect when Enter-down is off, because ProcessDialogKey reaches the key filter
    ''' only in that branch.
    ''' </summary>
    Public Property CaracteresSegunTipo As Boolean

    Public Property Ordenacion() As DataGridViewColumnSortMode
        Get
            Ordenacion = _Ordenacion
        End Get

        Set(value As DataGridViewColumnSortMode)
            ' Stores the mode first, so the getter reports it even for a grid that has no columns
            ' yet.
            _Ordenacion = value
            'Cambia el SortMode de todas las columnas del grid
            For n As Integer = 0 To Me.Columns.Count - 1
                Me.Columns(n).SortMode = _Ordenacion
            Next
        End Set
    End Property

    Private Sub StrGr1_ColumnHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Me.ColumnHeaderMouseDoubleClick
        Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Columna must be non-negative. A negative index passes the upper-bound test and then fails on
    ''' the array access.
    ''' </summary>
    Public Property PermitirMostrarColumna(ByVal Columna As Integer) As Boolean
        Get
            If _NoMostrarColumnas Is Nothing Then
                Return True
            ElseIf _NoMostrarColumnas.GetUpperBound(0) < Columna Then
                Return True
            Else
                Return Not _NoMostrarColumnas(Columna)
            End If
        End Get
        Set(value As Boolean)
            ' The first set sizes the array to the current column count. ReDim fills it with
            ' False, so every other column stays allowed.
            If _NoMostrarColumnas Is Nothing Then
                ReDim _NoMostrarColumnas(Me.Columns.Count - 1)
            End If
            ' Grows the array with Preserve, and the new slots are False. With 4 columns, setting
            ' column 6 gives bounds 0..3 first and then 0..6.
            If _NoMostrarColumnas.GetUpperBound(0) < Columna Then
                ReDim Preserve _NoMostrarColumnas(Columna)
            End If

            ' Stores the inverse, so the default False of the array means "allowed".
            _NoMostrarColumnas(Columna) = Not value
        End Set
    End Property
    ''' <summary>
    ''' MostrarMenuColumna reads this to enable or disable its "Ocultar columna" item. A negative
    ''' Columna fails in the same way as in PermitirMostrarColumna.
    ''' </summary>
    Public Property PermitirOcultarColumna(Columna As Integer) As Boolean
        Get
            If _NoOcultarColumnas Is Nothing Then
                Return True
            ElseIf _NoOcultarColumnas.GetUpperBound(0) < Columna Then
                Return True
            Else
                Return Not _NoOcultarColumnas(Columna)
            End If
        End Get
        Set(value As Boolean)
            If _NoOcultarColumnas Is Nothing Then
                ReDim _NoOcultarColumnas(Me.Columns.Count - 1)
            End If
            If _NoOcultarColumnas.GetUpperBound(0) < Columna Then
                ReDim Preserve _NoOcultarColumnas(Columna)
            End If

            _NoOcultarColumnas(Columna) = Not value
        End Set
    End Property
    ''' <summary>
    ''' Drops every hide restriction at once by discarding the array. Show restrictions in
    ''' _NoMostrarColumnas are untouched.
    ''' </summary>
    Public Function PermitirOcultarTodasColumnas() As Boolean
        Try
            _NoOcultarColumnas = Nothing
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Returns the model index of the nearest visible column to the left in display order, or -1 if
    ''' there is none or on error. Display indexes are unique, so the loop matches at most one
    ''' column per call. If the match is hidden, the search recurses from it. With display order
    ''' A(0), B(1, hidden), C(2), calling it for C finds B, recurses and returns A's index.
    ''' </summary>
    Public Function ColumnaAnterior(ByVal Columna As Integer) As Integer
        Try
            If Columna < 0 Then Return -1
            Dim anterior As Integer = Me.Columns(Columna).DisplayIndex - 1
            For i As Integer = 0 To Me.Columns.Count - 1
                If Me.Columns(i).DisplayIndex = anterior Then
                    If Me.Columns(i).Visible Then
                        Return i
                    Else
                        Return ColumnaAnterior(i)
                    End If
                End If
            Next
            Return -1 'no encontrado
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Mirror of ColumnaAnterior, moving right in display order. Returns -1 past the last display
    ''' position.
    ''' </summary>
    Public Function ColumnaSiguiente(ByVal Columna As Integer) As Integer
        Try
            If Columna < 0 Then Return -1
            Dim siguiente As Integer = Me.Columns(Columna).DisplayIndex + 1
            For i As Integer = 0 To Me.Columns.Count - 1
                If Me.Columns(i).DisplayIndex = siguiente Then
                    If Me.Columns(i).Visible Then
                        Return i
                    Else
                        Return ColumnaSiguiente(i)
                    End If
                End If
            Next
            Return -1 'no encontrado
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Returns a point in grid client coordinates. By default it is the cell's top-left corner.
    ''' With DespuesDeLaCelda it is the bottom-right corner of the cell at Columna and Fila. Widths
    ''' of visible columns are summed from the first displayed column's display index, and heights
    ''' of visible rows from the first displayed row. A Fila of -1 or out of range leaves y at 0.
    ''' </summary>
    Public Function DimeCoordenadas(Columna As Integer, Optional Fila As Integer = -1, Optional DespuesDeLaCelda As Boolean = False) As System.Drawing.Point
        '21/11/2017

        If Columna < 0 Then
            ' Nothing for a Point structure is its default value, (0, 0).
            Return Nothing
        ElseIf Me.FirstDisplayedCell Is Nothing Then
            Return New Point(0, 0)
        End If

        Dim x As Integer
        Dim ColumnaInicial As Integer
        Dim ColumnaAnalizar As Integer
        Dim FilaAnalizar As Integer
        ' Display index of the leftmost displayed cell's column, where the width sum begins.
        ColumnaInicial = Me.Columns(Me.FirstDisplayedCell.ColumnIndex).DisplayIndex

        ' After the cell, the sums run through the column and row themselves. Before it, they run
        ' through the previous visible column and row Fila - 1.
        If (DespuesDeLaCelda) Then
            ColumnaAnalizar = Columna
            FilaAnalizar = Fila
        Else
            ColumnaAnalizar = ColumnaAnterior(Columna)
            FilaAnalizar = Fila - 1
            ' The first visible column has no previous column, so only the row header width is given.
            If ColumnaAnalizar < 0 Then Return New Point(If(Me.RowHeadersVisible, Me.RowHeadersWidth, 0), 0)
        End If
        Dim ColumnaFinal As Integer = -1
        If ColumnaAnalizar >= 0 Then
            ColumnaFinal = Me.Columns(ColumnaAnalizar).DisplayIndex
        End If
        Dim y As Integer
        ' For each display position, the inner loop finds the column holding it and adds its width
        ' if visible. With display widths 100 and 80 and a target column at display index 2,
        ' ColumnaAnalizar is at index 1 and x becomes 180.
        For ind As Integer = ColumnaInicial To ColumnaFinal
            For ic As Integer = 0 To Me.Columns.Count - 1
                If Me.Columns(ic).DisplayIndex = ind Then
                    If Me.Columns(ic).Visible Then
                        x = x + Me.Columns(ic).Width
                    End If
                    Exit For
                End If
            Next
        Next
        ' Removes the part of the first scrolling column that is scrolled out of view, so x
        ' follows the horizontal scroll.
        x = x - Me.FirstDisplayedScrollingColumnHiddenWidth
        y = 0
        ' Example: first displayed row 3, Fila 5, all rows 22 pixels high, not after the cell.
        ' Rows 3 and 4 are summed, so y = 44.
        If Fila >= 0 And Fila <= RowCount - 1 Then
            For i As Integer = Me.FirstDisplayedCell.RowIndex To FilaAnalizar
                If Rows(i).Visible Then y = y + Rows(i).Height
            Next
        End If
        ' Adds the X offset of the first displayed cell's content bounds, then the row header
        ' width when row headers are shown.
        x = x + Me.FirstDisplayedCell.ContentBounds.Location.X
        If Me.RowHeadersVisible Then x = x + RowHeadersWidth
        Return New Point(x, y)
    End Function
    ''' <summary>
    ''' Holds the last menu built so it can be disposed before the next one replaces it.
    ''' </summary>
    Private _MenuColumna As ContextMenuStrip
    ''' <summary>
    ''' Rebuilds the menu on each call. It holds copy all, copy selection, a separator, "hide
    ''' column" for a valid column, and a "show columns" submenu with "Todas" plus one item per
    ''' hidden column. Items carry the column model index in Tag for the click handlers. Returns
    ''' True once built, and False if an exception occurs.
    ''' </summary>
    Private Function MostrarMenuColumna(Columna As Integer, X As Integer, Y As Integer) As Boolean
        '20/12/2017
        Try
            If _MenuColumna IsNot Nothing Then _MenuColumna.Dispose()
            Dim ms As ContextMenuStrip = New ContextMenuStrip()
            _MenuColumna = ms

            Dim handler As New System.EventHandler(AddressOf CopiarListado_Click)
            Dim mnuItem As ToolStripItem = ms.Items.Add("Copiar listado", My.Resources.CopyHS, handler)
            handler = New System.EventHandler(AddressOf CopiarListadoSel_Click)
            Dim mnuItemSel As ToolStripItem = ms.Items.Add("Copiar selección", Nothing, handler)
            ' Adding the text "-" yields a separator item.
            ms.Items.Add("-")
            ' Columna -1, which comes from a click in the header band outside the column headers,
            ' leaves out the hide item.
            If Columna >= 0 And Columna <= Me.Columns.Count - 1 Then
                handler = New System.EventHandler(AddressOf OcultarColumna_Click)
                Dim mnuItemColumnaOcultar As ToolStripItem = ms.Items.Add("Ocultar columna", Nothing, handler)
                mnuItemColumnaOcultar.Tag = Columna
                ' The item is still listed but disabled, so the user can see the column exists but
                ' may not hide it.
                If Not Me.PermitirOcultarColumna(Columna) Then
                    mnuItemColumnaOcultar.Enabled = False
                End If
            End If
            Dim mnuMosrar As ToolStripMenuItem = ms.Items.Add("Mostrar columnas")
            handler = New System.EventHandler(AddressOf MostrarTodasColumnas_Click)
            Dim mnuItemColumnaMostrarTodas As ToolStripItem = mnuMosrar.DropDownItems.Add("Todas", Nothing, handler)
            mnuMosrar.DropDownItems.Add("-")
            ' Counts hidden columns, each of which gets its own item that is disabled when
            ' PermitirMostrarColumna forbids it.
            Dim hayNoVisibles As Integer = 0
            For i As Integer = 0 To Me.Columns.Count - 1
                If Not Me.Columns(i).Visible Then
                    handler = New System.EventHandler(AddressOf MostrarColumna_Click)
                    Dim mnuItemColumnaMostrar As ToolStripItem = mnuMosrar.DropDownItems.Add(Me.Columns(i).HeaderText, Nothing, handler)
                    mnuItemColumnaMostrar.Tag = i
                    hayNoVisibles = hayNoVisibles + 1
                    If Not PermitirMostrarColumna(i) Then
                        mnuItemColumnaMostrar.Enabled = False
                    End If
                End If
            Next
            ' Fila is omitted, so y is 0 and the menu opens at the column's left edge plus the
            ' mouse offset. For Columna -1, DimeCoordenadas returns (0, 0), so the point is
            ' exactly X and Y.
            Dim ptLoc As Point = DimeCoordenadas(Columna, , False)
            ptLoc.X = ptLoc.X + X
            ptLoc.Y = ptLoc.Y + Y
            ' A valid column always shows the menu. Without a column, the menu appears only if
            ' some column is hidden.
            If Columna >= 0 Or hayNoVisibles > 0 Then
                ms.Show(Me, ptLoc)
            End If
            Return True
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Right-click on a column header opens the column menu at the click. e.X and e.Y are relative
    ''' to the header cell.
    ''' </summary>
    Private Sub StrGr1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Me.ColumnHeaderMouseClick
        Try
            Select Case e.Button
                Case MouseButtons.Right
                    MostrarMenuColumna(e.ColumnIndex, e.X, e.Y)
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CopiarListado_Click(sender As Object, e As EventArgs)
        Try
            CopiarListado()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CopiarListadoSel_Click(sender As Object, e As EventArgs)
        Try
            CopiarListado(True)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Tag was set in MostrarMenuColumna to the column's model index.
    ''' </summary>
    Private Sub OcultarColumna_Click(sender As Object, e As EventArgs)
        Try
            Dim btCopiar As ToolStripItem
            btCopiar = CType(sender, ToolStripItem)
            If btCopiar.Tag IsNot Nothing Then
                Dim iCol As Integer
                iCol = CInt(btCopiar.Tag)
                Me.Columns(iCol).Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MostrarColumna_Click(sender As Object, e As EventArgs)
        Try
            Dim btCopiar As ToolStripItem
            btCopiar = CType(sender, ToolStripItem)
            If btCopiar.Tag IsNot Nothing Then
                Dim iCol As Integer
                iCol = CInt(btCopiar.Tag)
                Me.Columns(iCol).Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows every column that PermitirMostrarColumna allows. Columns that are already visible are
    ''' simply set again.
    ''' </summary>
    Private Sub MostrarTodasColumnas_Click(sender As Object, e As EventArgs)
        Try
            For Each col As DataGridViewColumn In Me.Columns
                If PermitirMostrarColumna(col.Index) Then
                    col.Visible = True
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removing the handlers before adding them keeps exactly one subscription per event when the
    ''' same editing control instance is shown again for another cell.
    ''' </summary>
    Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
        Try
            RemoveHandler Me.EditingControl.TextChanged, AddressOf Dg_TextChanged
            RemoveHandler Me.EditingControl.KeyDown, AddressOf Dg_KeyDown
            AddHandler Me.EditingControl.TextChanged, AddressOf Dg_TextChanged
            AddHandler Me.EditingControl.KeyDown, AddressOf Dg_KeyDown
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Mono's DataGridView keeps the keys of the cell being edited from the form's KeyPreview (F3 of
    ''' FGrDatos did nothing while typing); here they go on to the parent, as .NET's DataGridView does.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
        ' Applies only to WM_KEYDOWN while a cell is in edit mode with a parent present, and only
        ' when the editing control claims the key (with current modifiers) as its own input.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso m.Msg = &H100 AndAlso Me.IsCurrentCellInEditMode AndAlso Me.Parent IsNot Nothing AndAlso
            CType(Me.EditingControl, IDataGridViewEditingControl).EditingControlWantsInputKey(CType(m.WParam.ToInt32, Keys) Or Control.ModifierKeys, False) Then
            ' ProcessKeyPreview is protected, so it is invoked on the parent through reflection,
            ' and its Boolean result decides whether the key is consumed.
            Return CBool(GetType(Control).GetMethod("ProcessKeyPreview", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me.Parent, New Object() {m}))
        End If
        Return MyBase.ProcessKeyPreview(m)
    End Function
    ''' <summary>
    ''' Cached current-culture decimal separator, read on the first dialog key and reused
    ''' afterwards.
    ''' </summary>
    Private _SeparadorDecimal As String
    ''' <summary>
    ''' Three cases are handled. A decimal-point key in a floating column becomes the culture's
    ''' separator. Enter acts as Tab when Enter-down is off. Letter keys are dropped in number and
    ''' date columns when CaracteresSegunTipo is on. Every other key goes to the base. An exception
    ''' shows a message and the function returns False.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Try
            If _SeparadorDecimal = "" Then _SeparadorDecimal = DimeSeparadorDecimal()
            'Determinar los puntos
            If keyData = Keys.Decimal Or keyData = Keys.OemPeriod Then
                ' The decimal-point branch applies whatever the Enter setting is. It only rewrites
                ' when the culture separator is not ".". For example, with "," a numpad "." in a
                ' Double column inserts ",".
                If (_SeparadorDecimal <> "" And _SeparadorDecimal <> ".") Then
                    If Me.CurrentCell IsNot Nothing Then
                        Select Case Type.GetTypeCode(Me.Columns(Me.CurrentCell.ColumnIndex).ValueType)
                            Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                                ' CChar takes the first character of the separator, and SendKeys
                                ' queues it as a keystroke. Returning True keeps the original key
                                ' from also being entered.
                                System.Windows.Forms.SendKeys.Send(CChar(_SeparadorDecimal))
                                Return True
                        End Select
                    End If
                End If
            ElseIf _AlPulsarEnterDesplazarCursorHaciaAbajo = False Then

                If keyData = Keys.Enter Then
                    ' Enter is processed by the base as Tab, and its result is returned in every
                    ' path of this branch.
                    Dim Res As Boolean = MyBase.ProcessDialogKey(Keys.Tab)
                    If Me.SaltarCeldasDeSoloLectura Then
                        ' In a read-only grid nothing is editable, so the Tab move is kept as it
                        ' is.
                        If Me.ReadOnly Then Return Res

                        ' NoTomarLaActual False keeps the cell that Tab reached if it is editable.
                        ' Otherwise the search continues right and then into later rows.
                        Dim cel As System.Windows.Forms.DataGridViewCell = SiguienteCeldaEditable(False)
                        If cel IsNot Nothing Then
                            Me.CurrentCell = cel
                        End If
                    End If
                    Return Res
                ElseIf _CaracteresSegunTipo Then
                    ' _CaracteresSegunTipo is the backing field of the auto-implemented property
                    ' CaracteresSegunTipo. This branch runs only for keys other than Enter.
                    If Me.CurrentCell IsNot Nothing Then
                        Dim tipo As Type = Me.Columns(Me.CurrentCell.ColumnIndex).ValueType
                        Dim EsNumero As Boolean = TipoEsNumero(tipo)
                        Dim EsFecha As Boolean = TipoEsFecha(tipo)
                        If EsNumero Or EsFecha Then
                            ' The listed keys match with no body, so the Select ends and they fall
                            ' to the base handler below.
                            Select Case keyData
                                Case Keys.Back, _
                                Keys.D0, _
                                Keys.D1, _
                                Keys.D2, _
                                Keys.D3, _
                                Keys.D4, _
                                Keys.D5, _
                                Keys.D6, _
                                Keys.D7, _
                                Keys.D8, _
                                Keys.D9, _
                                Keys.Decimal, _
                                Keys.Delete, _
                                Keys.Divide, _
                                Keys.Down, _
                                Keys.End, _
                                Keys.Home, _
                                Keys.Left, _
                                Keys.NumLock, _
                                Keys.NumPad0, _
                                Keys.NumPad1, _
                                Keys.NumPad2, _
                                Keys.NumPad3, _
                                Keys.NumPad4, _
                                Keys.NumPad5, _
                                Keys.NumPad6, _
                                Keys.NumPad7, _
                                Keys.NumPad8, _
                                Keys.NumPad9, _
                                Keys.Right, _
                                Keys.Up, _
                                Keys.Shift, _
                                Keys.ShiftKey, _
                                Keys.RShiftKey, _
                                Keys.LShiftKey, _
                                Keys.Capital, _
                                Keys.Clear, _
                                Keys.Control, _
                                Keys.Escape, _
                                Keys.OemSemicolon, _
                                Keys.OemBackslash, _
                                Keys.OemQuestion, _
                                Keys.Oemtilde, _
                                Keys.OemOpenBrackets, _
                                Keys.OemPipe, _
                                Keys.OemCloseBrackets, _
                                Keys.OemQuotes, _
                                Keys.Oem8, _
                                Keys.OemBackslash, _
                                Keys.OemClear, _
                                Keys.OemCloseBrackets, _
                                Keys.Oemcomma, _
                                Keys.OemMinus, _
                                Keys.OemOpenBrackets, _
                                Keys.OemPeriod, _
                                Keys.OemPipe, _
                                Keys.Oemplus, _
                                Keys.Oemtilde, _
                                Keys.Separator, _
                                Keys.Subtract, _
                                Keys.Tab, _
                                Keys.Multiply, _
                                Keys.Enter

                                ' Key codes 65 to 90 are Keys.A through Keys.Z and are consumed.
                                ' keyData carries modifier bits, so Shift+A is outside this range
                                ' and is not matched.
                                Case 65 To 90
                                    'Minúscula
                                    keyData = Keys.None
                                    Return True
                            End Select
                        End If
                    End If
                End If

            End If

            ' Keys that none of the cases consumed get the standard dialog-key handling.
            Return MyBase.ProcessDialogKey(keyData)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' The current user's roaming application data folder.
    ''' </summary>
    Public Function CarpetaDatosUsuarioRaiz() As String
        Return System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    End Function
    ''' <summary>
    ''' Root folder for the layout files. CrearSiNoExiste defaults to True, so the folder is
    ''' normally created on first use.
    ''' </summary>
    Public Function CarpetaDatosUsuarioSinVersion(Optional CrearSiNoExiste As Boolean = True) As String
        Dim RutaRaiz As String = CarpetaDatosUsuarioRaiz()
        Return CarpetaEmpresaPrograma(RutaRaiz, CrearSiNoExiste)
    End Function
    ''' <summary>
    ''' Builds Root\Company\Product, or Root\Product when the company name is empty. If creation
    ''' fails, a message is shown and the path is still returned.
    ''' </summary>
    Private Shared Function CarpetaEmpresaPrograma(RutaRaiz As String, CrearSiNoExiste As Boolean) As String
        Dim RtaAcu As String
        Dim Empresa As String = My.Application.Info.CompanyName
        Dim Programa As String = My.Application.Info.ProductName
        If Empresa = "" Then
            RtaAcu = String.Format("{0}\{1}", RutaRaiz, Programa)
        Else
            RtaAcu = String.Format("{0}\{1}\{2}", RutaRaiz, Empresa, Programa)
        End If
        If CrearSiNoExiste Then
            Try
                If My.Computer.FileSystem.DirectoryExists(RtaAcu) = False Then
                    If Empresa <> "" Then
                        Dim RutaEmpresa As String =
                                        String.Format("{0}\{1}", RutaRaiz, Empresa)
                        If My.Computer.FileSystem.DirectoryExists(RutaEmpresa) = False Then
                            My.Computer.FileSystem.CreateDirectory(RutaEmpresa)
                        End If
                    End If
                    My.Computer.FileSystem.CreateDirectory(RtaAcu)
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End If
        Return RtaAcu
    End Function
    ''' <summary>
    ''' The file name comes from the column names joined in collection order, for example
    ''' "-Id-Nombre", hashed. The same columns in the same order give the same file, and any added,
    ''' removed or renamed column gives another.
    ''' </summary>
    Public Function ArchivoLayout() As String
        Try
            Dim sNomProg As String = ""
            For Each col As DataGridViewColumn In Columns
                sNomProg = sNomProg & "-" & col.Name
            Next
            ' If the hash is Integer.MinValue, Math.Abs overflows. The catch then returns "",
            ' which LeerLayout and GuardarLayout treat as no file.
            sNomProg = "StrGrV_" & Math.Abs(sNomProg.GetHashCode()).ToString & ".xml_GridLayout"

            Dim RutaEmpresa As String = CarpetaDatosUsuarioSinVersion()
            Return RutaEmpresa & "\" & sNomProg
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns True after applying an existing file, and False when there is no file or when
    ''' reading fails. Each saved row is matched first by its saved Index and then by Name, and
    ''' names not found are ignored.
    ''' </summary>
    Public Function LeerLayout(Optional Archivo As String = "") As Boolean
        Try
            If Archivo = "" Then
                Archivo = ArchivoLayout()
            End If
            If Archivo <> "" Then
                If IO.File.Exists(Archivo) Then
                    Dim ds As DataSet
                    ds = New DataSet("StrGrV_Layout")
                    ds.ReadXml(Archivo)
                    For Each row As System.Data.DataRow In ds.Tables("Columns").Rows
                        Dim NombreColumna As String = row("Name").ToString
                        Dim Indice As Integer = CInt(row("Index"))
                        ' Saved indexes beyond the current column count are skipped. A column with
                        ' that name elsewhere is not searched for.
                        If Indice < 0 Or Indice > Me.ColumnCount - 1 Then
                            Continue For
                        End If

                        Dim col As DataGridViewColumn = Me.Columns(Indice)
                        ' If the column at the saved index still has the saved name, it is updated
                        ' directly. Otherwise the collection is searched by name, so a reordered
                        ' collection still restores correctly.
                        If col.Name = NombreColumna Then
                            col.HeaderText = row("HeaderText").ToString
                            col.DisplayIndex = CInt(row("DisplayIndex"))
                            ' WriteXml in GuardarLayout stores no schema, so ReadXml gives back
                            ' strings such as "True" and "120". CInt and the implicit Boolean
                            ' conversion parse them.
                            col.Visible = row("Visible")
                            col.Frozen = row("Frozen")
                            col.Width = CInt(row("Width"))

                        Else
                            For c As Integer = 0 To Me.ColumnCount - 1
                                If Me.Columns(c).Name = NombreColumna Then
                                    col = Me.Columns(c)
                                    col.HeaderText = row("HeaderText").ToString
                                    col.DisplayIndex = CInt(row("DisplayIndex"))
                                    col.Visible = row("Visible")
                                    col.Frozen = row("Frozen")
                                    col.Width = CInt(row("Width"))
                                    Exit For
                                End If
                            Next

                        End If
                        col = Nothing

                    Next
                    Return True
                End If
            End If
        Catch ex As Exception
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Writes one row per column holding name, header text, model index, display index, visibility,
    ''' frozen state and width. Returns True when written and False on error, after a message.
    ''' </summary>
    Public Function GuardarLayout(Optional Archivo As String = "") As Boolean
        Try
            If Archivo = "" Then
                Archivo = ArchivoLayout()
            End If
            If Archivo <> "" Then

                Dim ds As DataSet
                Dim table As DataTable
                ds = New DataSet("StrGrV_Layout")

                table = New DataTable("Columns")
                ' Declaramos las columnas de la tabla
                table.Columns.Add("Name")
                table.Columns.Add("HeaderText")
                table.Columns.Add("Index", Type.GetType("System.Int32"))
                table.Columns.Add("DisplayIndex", Type.GetType("System.Int32"))
                table.Columns.Add("Visible", Type.GetType("System.Boolean"))
                table.Columns.Add("Frozen", Type.GetType("System.Boolean"))
                table.Columns.Add("Width", Type.GetType("System.Int32"))
                For Each Col As DataGridViewColumn In Me.Columns
                    table.Rows.Add(Col.Name, Col.HeaderText, Col.Index, Col.DisplayIndex, Col.Visible, Col.Frozen, Col.Width)
                Next
                ds.Tables.Add(table)
                ' Replaces any existing file at that path.
                ds.WriteXml(Archivo)

                Return True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Returns CeldaInicial, or the current cell when it is Nothing, if that cell is editable and
    ''' NoTomarLaActual is False. Otherwise it returns the visible editable column with the smallest
    ''' display index after the start, in the same row. Failing that, it continues in the next row
    ''' from PrimeraColumnaEditable, and it returns Nothing after the last row or in a read-only
    ''' grid.
    ''' </summary>
    Public ReadOnly Property SiguienteCeldaEditable(Optional NoTomarLaActual As Boolean = False, Optional CeldaInicial As System.Windows.Forms.DataGridViewCell = Nothing) As System.Windows.Forms.DataGridViewCell
        Get
            If Me.ReadOnly Then Return Nothing
            If CeldaInicial Is Nothing Then CeldaInicial = Me.CurrentCell
            If CeldaInicial Is Nothing Then Return Nothing

            Dim ColumnaActual As Integer = CeldaInicial.ColumnIndex
            Dim FilaActual As Integer = CeldaInicial.RowIndex
            Dim DisplayIndexActual As Integer = Me.Columns(ColumnaActual).DisplayIndex
            Dim ColumnaEncontrada As Integer = ColumnaActual
            If (CeldaInicial.ReadOnly = True) Or (NoTomarLaActual = True) Then
                'Se busca la columna editable posterior a esta
                Dim MenorDisplayIndexEncontrado As Integer = 99999
                ' The search starts at 99999 as the "none found" marker, so it only works while
                ' display indexes stay below that value.
                Dim MenorColumnaEncontrada As Integer = 0
                For Each Col As DataGridViewColumn In Me.Columns
                    Dim DisplayIndex As Integer = Col.DisplayIndex
                    If (Col.ReadOnly = False) And (Col.Visible = True) Then
                        If (DisplayIndex > DisplayIndexActual) And (DisplayIndex < MenorDisplayIndexEncontrado) Then
                            MenorDisplayIndexEncontrado = DisplayIndex
                            MenorColumnaEncontrada = Col.Index

                        End If
                    End If
                Next
                If (MenorDisplayIndexEncontrado < 99999) Then
                    Return Me.Item(MenorColumnaEncontrada, FilaActual)
                Else
                    'Buscar fila siguiente:
                    FilaActual = FilaActual + 1
                    If Not FilaActual > Me.Rows.Count - 1 Then
                        ' The recursive call checks the next row's first editable column itself.
                        ' If that cell is read-only, for example because the row is, the search
                        ' goes on to later rows.
                        Return SiguienteCeldaEditable(False, Item(PrimeraColumnaEditable, FilaActual))
                    Else
                        Return Nothing
                    End If
                End If
            Else
                Return CeldaInicial
            End If

        End Get
    End Property
    ''' <summary>
    ''' With Enter-down off, Enter never reaches the base handler. It jumps to the next editable
    ''' cell (always leaving the current one) or sends a Tab. Other keys, and all keys when
    ''' Enter-down is on, go to the base.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(e As System.Windows.Forms.KeyEventArgs)
        Try
            If _AlPulsarEnterDesplazarCursorHaciaAbajo Then
                MyBase.OnKeyDown(e)
            Else
                If e.KeyData = Keys.Enter Then
                    If Me.SaltarCeldasDeSoloLectura Then
                        If Me.ReadOnly Then Exit Sub
                        Dim cel As System.Windows.Forms.DataGridViewCell = SiguienteCeldaEditable(True)
                        If cel Is Nothing Then Exit Sub
                        CurrentCell = cel
                    Else
                        ' SendKeys queues the Tab, so the move happens after this handler returns.
                        SendKeys.Send("{TAB}")
                    End If
                Else
                    MyBase.OnKeyDown(e)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the current cell was moved. It returns False when there is no editable
    ''' cell or on error.
    ''' </summary>
    Public Function MoverACeldaEditable(Optional NoTomarLaActual As Boolean = False) As Boolean
        Try
            Dim cel As System.Windows.Forms.DataGridViewCell
            cel = SiguienteCeldaEditable(NoTomarLaActual)
            If Not (cel Is Nothing) Then
                CurrentCell = cel
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Booleans are centered, numeric types right-aligned, and everything else left-aligned. A
    ''' column with no ValueType gives TypeCode.Empty and ends up left-aligned. TextoCeldaACopiar
    ''' treats right-aligned columns as numeric.
    ''' </summary>
    Public Function ColocarAlineaciones() As Boolean
        Try
            For Each Col As DataGridViewColumn In Me.Columns
                Select Case Type.GetTypeCode(Col.ValueType)
                    Case TypeCode.Boolean
                        Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case TypeCode.Byte, TypeCode.Decimal, TypeCode.Double, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.SByte, TypeCode.Single, TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64
                        Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case TypeCode.Char, TypeCode.DateTime, TypeCode.String, TypeCode.Object
                        Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case Else
                        Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Returns False for non-numeric types, since the function ends without setting a value.
    ''' </summary>
    Private Function TipoEsNumero(Tipo As Type) As Boolean
        Try
            Select Case Type.GetTypeCode(Tipo)
                Case TypeCode.SByte, TypeCode.Byte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
        Catch ex As Exception

        End Try
    End Function
    Private ReadOnly Property TipoEsFecha(Tipo As Type) As Boolean
        Get
            Try
                Select Case Type.GetTypeCode(Tipo)
                    Case TypeCode.DateTime
                        Return True
                End Select
            Catch ex As Exception

            End Try
        End Get
    End Property
    Private ReadOnly Property TipoEsBoolean(Tipo As Type) As Boolean
        Get
            Try
                Select Case Type.GetTypeCode(Tipo)
                    Case TypeCode.Boolean
                        Return True
                End Select
            Catch ex As Exception

            End Try
        End Get
    End Property
    ''' <summary>
    ''' Returns the model index of the visible, non-read-only column with the smallest display
    ''' index. If there is none, the result is 0 even when column 0 is not editable.
    ''' </summary>
    Public Function PrimeraColumnaEditable() As Integer
        Try
            Dim PrimerDisplayIndex As Integer = 99999
            Dim PrimeraColumnaEncontrada As Integer = 0
            For Each Col As DataGridViewColumn In Me.Columns
                If Col.ReadOnly = True Or Not Col.Visible Then Continue For
                If Col.DisplayIndex < PrimerDisplayIndex Then
                    PrimerDisplayIndex = Col.DisplayIndex
                    PrimeraColumnaEncontrada = Col.Index
                End If
            Next
            Return PrimeraColumnaEncontrada
        Catch ex As Exception
            MsgBox("PrimeraColumnaEditable" & vbCrLf & ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Commits the edit and, if the row is still dirty, moves the current cell to a neighbouring
    ''' row and back so the row is committed. Returns True only when that leaves the cell clean. A
    ''' row that was not dirty falls through and returns False.
    ''' </summary>
    Public Function TerminarEdicion() As Boolean
        Dim fila As Integer
        Dim columna As Integer
        Try
            Me.EndEdit()
            If Me.IsCurrentRowDirty Then
                If Me.CurrentCell IsNot Nothing Then
                    fila = Me.CurrentCell.RowIndex
                    columna = Me.CurrentCell.ColumnIndex
                    ' Uses the row above when one exists and the row below for the first row. In a
                    ' single-row grid it sends a Tab instead.
                    If fila > 0 Then
                        Me.CurrentCell = Me.Item(columna, fila - 1)
                        Me.CurrentCell = Me.Item(columna, fila)
                    Else
                        If Me.Rows.Count > 1 Then
                            Me.CurrentCell = Me.Item(columna, fila + 1)
                            Me.CurrentCell = Me.Item(columna, fila)
                        Else
                            SendKeys.Send("{TAB}")
                        End If
                    End If
                    Me.Refresh()

                    If Me.IsCurrentCellDirty Then
                        MsgBox("Para validar correctamente los cambios, mueva el cursor de fila.")
                    Else
                        Return True
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, , "StrGridView")
        End Try

    End Function
    ''' <summary>
    ''' While the cell is being edited, the editing control's text is read, so uncommitted typing
    ''' counts. Out-of-range indexes, Nothing and non-numeric values give 0. IsNumeric and CDbl
    ''' follow the current culture, so "1,5" is 1.5 where "," is the decimal separator.
    ''' </summary>
    Public Function ValorD(Columna As Integer, Fila As Integer) As Double
        Try
            If Columna < 0 Or Columna > Me.ColumnCount - 1 Then Return 0
            If Fila < 0 Or Fila > Me.RowCount - 1 Then Return 0
            If Me.Item(Columna, Fila).IsInEditMode Then
                If IsNumeric(Me.EditingControl.Text) Then Return CDbl(Me.EditingControl.Text)
            ElseIf Me.Item(Columna, Fila).Value Is Nothing Then
                Return 0
            ElseIf IsNumeric(Me.Item(Columna, Fila).Value) Then
                Return CDbl(Me.Item(Columna, Fila).Value)
            End If
            Return 0
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' CInt rounds half to even, so "2.5" gives 2. A value too large for Integer throws, and the
    ''' catch shows a message and returns 0.
    ''' </summary>
    Public Function ValorI(Columna As Integer, Fila As Integer) As Integer
        Try
            If Columna < 0 Or Columna > Me.ColumnCount - 1 Then Return 0
            If Fila < 0 Or Fila > Me.RowCount - 1 Then Return 0
            If Me.Item(Columna, Fila).IsInEditMode Then
                If IsNumeric(Me.EditingControl.Text) Then Return CInt(Me.EditingControl.Text)
            ElseIf Me.Item(Columna, Fila).Value Is Nothing Then
                Return 0
            ElseIf IsNumeric(Me.Item(Columna, Fila).Value) Then
                Return CInt(Me.Item(Columna, Fila).Value)
            End If
            Return 0
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as ValorI, but it converts with CLng into a Long.
    ''' </summary>
    Public Function ValorL(Columna As Integer, Fila As Integer) As Long
        Try
            If Columna < 0 Or Columna > Me.ColumnCount - 1 Then Return 0
            If Fila < 0 Or Fila > Me.RowCount - 1 Then Return 0
            If Me.Item(Columna, Fila).IsInEditMode Then
                If IsNumeric(Me.EditingControl.Text) Then Return CLng(Me.EditingControl.Text)
            ElseIf Me.Item(Columna, Fila).Value Is Nothing Then
                Return 0
            ElseIf IsNumeric(Me.Item(Columna, Fila).Value) Then
                Return CLng(Me.Item(Columna, Fila).Value)
            End If
            Return 0
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Returns the editing control's text during edit, "" for Nothing or out-of-range indexes, and
    ''' otherwise the value's ToString.
    ''' </summary>
    Public Function Texto(Columna As Integer, Fila As Integer) As String
        Try
            If Columna < 0 Or Columna > Me.ColumnCount - 1 Then Return ""
            If Fila < 0 Or Fila > Me.RowCount - 1 Then Return ""
            If Me.Item(Columna, Fila).IsInEditMode Then
                Return Me.EditingControl.Text
            ElseIf Me.Item(Columna, Fila).Value Is Nothing Then
                Return ""
            Else
                Return Me.Item(Columna, Fila).Value.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns False and puts the exception text in RespError when the clipboard cannot be set.
    ''' </summary>
    Public Shared Function ClipBoard_CopiarTexto(ByVal TextoACopiar As String, Optional ByRef RespError As String = "") As Boolean
        '01/03/2011
        Try
            Dim objDatoFrom As DataObject
            objDatoFrom = New DataObject
            objDatoFrom.SetData(DataFormats.Text, True, TextoACopiar)
            ' Without the copy argument, the clipboard keeps this data only while the application
            ' is running.
            Clipboard.SetDataObject(objDatoFrom)
            Return True
        Catch ex As Exception
            RespError = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads the current thread culture's separator. It returns "." if that fails.
    ''' </summary>
    Public Shared Function DimeSeparadorDecimal(Optional ByRef RespError As String = "") As String
        '28/11/2008
        Try
            Return System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return "."
        End Try
    End Function
    ''' <summary>
    ''' For right-aligned columns the text is treated as numeric. When the separator is not ".", the
    ''' dots are replaced by it, without asking if the text has no separator and after a Yes/No
    ''' prompt if it has one. For example, "1.5" with "," becomes "1,5". Non-numeric text that
    ''' starts with a digit gets a leading "+", so "12-03" becomes "+12-03".
    ''' </summary>
    Private Function TextoCeldaACopiar(Columna As Integer, Fila As Integer, ReemplazarPuntoPorSeparadorDecimal As Boolean) As String
        '19/02/2018
        Try
            Dim Txt As String = Texto(Columna, Fila)
            If ReemplazarPuntoPorSeparadorDecimal Then
                Dim Alineac As System.Windows.Forms.DataGridViewContentAlignment = Me.Columns(Columna).DefaultCellStyle.Alignment
                Select Case Alineac
                    Case DataGridViewContentAlignment.MiddleRight, _
                    DataGridViewContentAlignment.BottomRight, _
                    DataGridViewContentAlignment.TopRight
                        'Hacer copia con valor numérico independiente de configuraciones subjetivas
                        Dim sComa As String = DimeSeparadorDecimal()
                        If sComa <> "." Then
                            If InStr(Txt, ".") > 0 Then
                                Dim Sustituir As Boolean = False
                                If InStr(Txt, DimeSeparadorDecimal()) = 0 Then
                                    Sustituir = True
                                Else
                                    If MsgBox("¿Desea reemplazar los puntos por el separador decimal:" & DimeSeparadorDecimal() & "?" & vbCrLf & Txt, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        Sustituir = True
                                    End If
                                End If
                                If Sustituir Then
                                    Txt = Txt.Replace(".", DimeSeparadorDecimal())
                                    ' This puts only the cell on the clipboard. When called from
                                    ' CopiarListado, the whole listing replaces it at the end.
                                    Clipboard.SetText(Txt)
                                End If
                            End If

                        End If
                        If Not IsNumeric(Txt) Then
                            If Txt <> "" Then

                                Dim Digito1 As String = Txt.Trim.Substring(0, 1)
                                If IsNumeric(Digito1) Then
                                    Txt = "+" & Txt
                                End If
                            End If
                        End If
                End Select
            End If
            Return Txt
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Refuses to run in edit mode. Text with CRLF or tabs is pasted as a block starting at the
    ''' current cell, adding rows if needed. Any other text is written into every selected cell
    ''' whose row is not read-only. Early exits return False.
    ''' </summary>
    Public Function Pegar() As Boolean
        '28/07/2011

        Try
            If Me.DataGr.IsCurrentCellInEditMode Then
                MsgBox("No puede estar en modo edición para pegar")
                Exit Function
            End If
            Dim Tx As String

            Tx = My.Computer.Clipboard.GetText()
            If Tx = "" Then
                Exit Function
            End If
            If InStr(Tx, vbCrLf) > 0 Or InStr(Tx, vbTab) > 0 Then
                If Tx.EndsWith(vbCrLf) Then Tx = Tx.Substring(0, Tx.Length - 2)
                ' Lines are split on CR only, and the LF left at the start of each piece is
                ' removed in the loop below.
                Dim filas() As String = Tx.Split(Chr(13))
                Dim column As Integer = Me.DataGr.CurrentCell.ColumnIndex
                Dim fila As Integer = Me.DataGr.CurrentCell.RowIndex

                ' nFilas is the upper bound, one less than the line count. Pasting three lines at
                ' row 5 gives nFilas = 2 and needs 9 rows. A single trailing CRLF is removed before
                ' the split.
                Dim nFilas As Integer = filas.GetUpperBound(0)

                Dim Cont As Integer = 0
                ' Rows are added until the count reaches fila + nFilas + 2. Cont stops the loop
                ' after at most nFilas + 3 additions, even if adding does not increase the count.
                Do While Me.DataGr.Rows.Count < fila + nFilas + 2
                    Me.DataGr.Rows.Add()
                    Cont = Cont + 1
                    If Cont > nFilas + 2 Then
                        Exit Do
                    End If
                Loop
                If Me.DataGr.Rows.Count < fila + nFilas + 2 Then
                    MsgBox("Debe crear filas suficientes")
                    Exit Function
                End If

                For Each srFila As String In filas
                    srFila = srFila.Replace(vbCrLf, "")
                    srFila = srFila.Replace(Chr(13), "")
                    srFila = srFila.Replace(Chr(10), "")
                    ' Each line starts again at the original column. Tab-separated values go to
                    ' consecutive model indexes, and values past the last column are dropped.
                    Dim columnAPos As Integer = column
                    Dim Cols() As String = srFila.Split(vbTab)
                    For Each srCols As String In Cols
                        If Me.DataGr.Columns.Count - 1 >= columnAPos Then
                            ' A hidden column cannot be the current cell, so its value is written
                            ' without moving the current cell there.
                            If Me.DataGr.Columns(columnAPos).Visible Then Me.DataGr.CurrentCell = Me.DataGr(columnAPos, fila)
                            If Not Me.DataGr.Rows(fila).ReadOnly Then
                                Me.DataGr.Item(columnAPos, fila).Value = srCols
                            End If
                        End If
                        columnAPos = columnAPos + 1

                    Next
                    fila = fila + 1
                Next
            Else
                For Each cel As DataGridViewCell In Me.DataGr.SelectedCells
                    If Not Me.DataGr.Rows(cel.RowIndex).ReadOnly Then
                        cel.Value = Tx
                    End If
                Next

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Function
    ''' <summary>
    ''' Without a selection filter, it writes a header line of visible column Names, not their
    ''' HeaderText, then one line for each row in Rows, including the new-row placeholder when
    ''' shown. With SoloCeldasSeleccionadas, it writes only rows that have selected visible cells,
    ''' with no header. Cells are tab-separated in model index order and lines are separated by
    ''' CRLF. Returns the clipboard result, and False on error.
    ''' </summary>
    Public Function CopiarListado(Optional SoloCeldasSeleccionadas As Boolean = False, Optional ReemplazarPuntoPorSeparadorDecimal As Boolean = False) As Boolean
        Try
            Dim OK As Boolean
            OK = False
            Dim Listado As New System.Text.StringBuilder
            Dim NumeroColumnas As Integer = Me.ColumnCount
            Dim ColumnaInicial As Integer = 0
            Dim c As Integer
            If SoloCeldasSeleccionadas Then
                For Each fila As DataGridViewRow In Rows
                    Dim PrimeraColumna As Boolean
                    PrimeraColumna = True
                    Dim nColumnaFila As Integer = 0
                    For c = ColumnaInicial To NumeroColumnas - 1
                        If Me.Columns(c).Visible And Me.Item(c, fila.Index).Selected Then
                            If PrimeraColumna Then
                                PrimeraColumna = False
                                ' OK records that some line was already written, so every line
                                ' after the first starts with CRLF.
                                If OK Then
                                    Listado.Append(vbCrLf)
                                End If
                            Else
                                If nColumnaFila > 0 Then
                                    Listado.Append(vbTab)
                                End If
                            End If
                            Dim txCelda As String = TextoCeldaACopiar(c, fila.Index, ReemplazarPuntoPorSeparadorDecimal)
                            Listado.Append(txCelda)
                            OK = True
                            nColumnaFila = nColumnaFila + 1
                        End If

                    Next
                Next
            Else
                Dim PrimeraCabecera As Boolean = True
                For c = ColumnaInicial To NumeroColumnas - 1
                    If Not Me.Columns(c).Visible Then Continue For
                    If Not PrimeraCabecera Then
                        Listado.Append(vbTab)
                    End If
                    PrimeraCabecera = False
                    Dim ColName As String

                    ColName = Me.Columns(c).Name
                    Listado.Append(ColName)
                Next
                OK = True

                For Each fila As DataGridViewRow In Me.Rows
                    If OK Then Listado.Append(vbCrLf) 'Evitar que el primero sea retorno de linea
                    Dim PrimeraColumna As Boolean = True
                    For c = ColumnaInicial To NumeroColumnas - 1
                        If Me.Columns(c).Visible Then
                            If PrimeraColumna Then
                                PrimeraColumna = False
                            Else
                                Listado.Append(vbTab)
                            End If
                            Dim txCelda As String = TextoCeldaACopiar(c, fila.Index, ReemplazarPuntoPorSeparadorDecimal)
                            Listado.Append(txCelda)

                        End If

                    Next
                    OK = True
                Next

            End If
            Return ClipBoard_CopiarTexto(Listado.ToString)
        Catch ex As Exception
            MsgBox(ex.ToString, , "StrGridView")
        End Try

    End Function
    ''' <summary>
    ''' Gets the bottom-right corner of the current cell from DimeCoordenadas. If a control is
    ''' given, left-aligned or NotSet columns shift that point left by the control's width before
    ''' the control is placed there. Returns (0, 0) when there is no current cell or on error.
    ''' </summary>
    Public Function CoordenadasFinalCeldaActiva(Optional ObjetoAPosicionar As System.Windows.Forms.Control = Nothing,
                                                Optional DarMensajeError As Boolean = True,
                                               Optional ByRef RespError As String = "") As System.Drawing.Point

        Try
            If Me.CurrentCell Is Nothing Then Exit Function
            Dim Fila As Integer = Me.CurrentCell.RowIndex
            Dim columna As Integer = Me.CurrentCell.ColumnIndex
            Dim Coors As System.Drawing.Point = Me.DimeCoordenadas(columna, Fila, True)

            If Not ObjetoAPosicionar Is Nothing Then
                Dim alineación As System.Windows.Forms.DataGridViewContentAlignment = Me.Columns(columna).DefaultCellStyle.Alignment
                Select Case alineación
                    Case DataGridViewContentAlignment.NotSet, _
                    DataGridViewContentAlignment.BottomLeft, _
                    DataGridViewContentAlignment.MiddleLeft, _
                    DataGridViewContentAlignment.TopLeft
                        ' This shift puts the control's right edge on the cell's right edge. Other
                        ' alignments place its left edge there.
                        Coors.X = Coors.X - ObjetoAPosicionar.Width
                End Select
                ObjetoAPosicionar.Location = Coors

            End If

            Return Coors
        Catch ex As Exception
            If DarMensajeError Then MsgBox(ex.ToString)
            RespError = ex.ToString
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Right-clicks within the column header band open the menu without a column, so it has only
    ''' the copy and show items. Right-clicks below the header band do nothing here.
    ''' </summary>
    Private Sub StrGridView_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        Try
            Select Case e.Button
                Case MouseButtons.Right
                    If e.Y > Me.ColumnHeadersHeight Then

                    Else
                        MostrarMenuColumna(-1, e.X, e.Y)
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub
End Class
