' A composite grid control: a main StrGridView (StrGr) with a footer grid (StrGrPie) under it that
' shows per-column totals, plus top and bottom panels and an error label. Most events of StrGr are
' re-raised unchanged through public events of the same or similar name, with the inner grid as
' sender. Column additions, removals, widths, display order, row-header width and horizontal
' scrolling are copied to the footer so its columns stay under the matching main columns. Each
' footer column's header text holds the computed value, and its Tag records the operation and
' format so PieActualizarTotales can recompute it after edits, on double-click, or from the
' footer's context menu.
Option Explicit On

<System.Drawing.ToolboxBitmap(GetType(StrGrid), "GRID")>
Public Class StrGrid

    ''' <summary>
    ''' Index of the footer column last pressed with the mouse, set by StrGrPie_MouseDown and read
    ''' by the three context-menu handlers; -1 means no column, and those handlers then do nothing.
    ''' </summary>
    Private _PieColumna As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub
    '------PROPIEDADES PUBÑLICAS--------------------------
    Public Property PieActualizacionAutomatica As Boolean

    ''' <summary>
    ''' Because StrGr is bound with Handles clauses it is a WithEvents field, so assigning a new
    ''' grid here moves every forwarding handler below to the new instance.
    ''' </summary>
    Public Property DataGr() As StrGridView
        Get
            Return StrGr
        End Get
        Set(ByVal value As StrGridView)
            StrGr = value
        End Set
    End Property

    Public Property DataGrDatos() As StrGridView
        Get
            Return StrGrIni
        End Get
        Set(ByVal value As StrGridView)
            StrGrIni = value
        End Set
    End Property
    Public Property MostrarPanelSuperior() As Boolean
        Get
            Return PanelTop.Visible
        End Get
        Set(ByVal value As Boolean)
            PanelTop.Visible = value
        End Set
    End Property
    Public Property MostrarPanelInferior() As Boolean
        Get
            Return PanelInf.Visible
        End Get
        Set(ByVal value As Boolean)
            PanelInf.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Passes straight through to the inner grid, so the setting lives on StrGr and is lost if
    ''' DataGr is later replaced.
    ''' </summary>
    Public Property AlPulsarEnterDesplazarCursorHaciaAbajo() As Boolean
        Get
            Return StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo
        End Get
        Set(ByVal value As Boolean)
            StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = value
        End Set
    End Property
    ''' <summary>
    ''' Replaces only the panel reference; MostrarPanelSuperior then reads and writes the visibility
    ''' of whichever panel was assigned last.
    ''' </summary>
    Public Overloads Property PanelSuperior() As System.Windows.Forms.Panel
        Get
            Return PanelTop
        End Get
        Set(ByVal value As System.Windows.Forms.Panel)
            PanelTop = value
        End Set
    End Property
    '------FUNCIONES PUBLICAS--------------------------
    Public Function ValorD(Columna As Integer, Fila As Integer) As Double
        Return StrGr.ValorD(Columna, Fila)
    End Function
    Public Function ValorI(Columna As Integer, Fila As Integer) As Integer
        Return StrGr.ValorI(Columna, Fila)
    End Function
    Public Function ValorL(Columna As Integer, Fila As Integer) As Long
        Return StrGr.ValorL(Columna, Fila)
    End Function
    Public Function Texto(Columna As Integer, Fila As Integer) As String
        Return StrGr.Texto(Columna, Fila)
    End Function
    Private Sub TSB_CopiarLista_Click(sender As System.Object, e As System.EventArgs)
        StrGr.CopiarListado(False, False)
    End Sub

    '------EVENTOS PÚBLICOS--------------------------
    'EDICION
    Public Event EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
    Public Event CellTextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Event CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
    Public Event CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Event CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Event CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    Public Event CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

    Public Event CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Public Event KeyDownGrid(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Public Event KeyPressGrid(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    Public Event RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Event RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    Public Event UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs)
    'SCROLL
    Public Event ScrollGrid(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)


    Public Event RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
    Public Event RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs)

    Public Event CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Event CancelRowEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.QuestionEventArgs)
    Public Event CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Event CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)

    Public Event CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Event CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
    Public Event CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Event CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Public Event UserAddedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs)
    Public Event UserDeletedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs)

    '------------------------PASAR EVENTOS PUBLICO----------------------------
    'DESPLEGABLE
    Private Sub StrGr_CellTextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellTextChanged
        ' All forwarding handlers pass the original sender, which is the inner StrGr, not this
        ' control; subscribers that need the wrapper must capture it themselves.
        RaiseEvent CellTextChanged(sender, e)
    End Sub
    Private Sub StrGr_CellKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles StrGr.CellKeyDown
        RaiseEvent CellKeyDown(sender, e)
    End Sub

    'EDICION
    Private Sub StrGr_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles StrGr.EditingControlShowing
        RaiseEvent EditingControlShowing(sender, e)
    End Sub
    Private Sub StrGr_UserAddedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles StrGr.UserAddedRow
        RaiseEvent UserAddedRow(sender, e)
    End Sub
    Private Sub StrGr_UserDeletedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles StrGr.UserDeletedRow
        RaiseEvent UserDeletedRow(sender, e)
    End Sub
    Private Sub StrGr_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrGr.CurrentCellDirtyStateChanged
        RaiseEvent CurrentCellDirtyStateChanged(sender, e)
    End Sub
    Private Sub StrGr_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrGr.CurrentCellChanged
        RaiseEvent CurrentCellChanged(sender, e)
    End Sub

    Private Sub StrGr_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellValidated
        RaiseEvent CellValidated(sender, e)
    End Sub
    Private Sub StrGr_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles StrGr.CellValidating
        RaiseEvent CellValidating(sender, e)
    End Sub
    Private Sub StrGr_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellValueChanged
        RaiseEvent CellValueChanged(sender, e)
    End Sub

    Private Sub StrGr_CancelRowEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.QuestionEventArgs) Handles StrGr.CancelRowEdit
        RaiseEvent CancelRowEdit(sender, e)
    End Sub
    Private Sub StrGr_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellClick
        RaiseEvent CellClick(sender, e)
    End Sub
    Private Sub StrGr_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellContentClick
        RaiseEvent CellContentClick(sender, e)
    End Sub
    Private Sub StrGr_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles StrGr.CellFormatting
        RaiseEvent CellFormatting(sender, e)
    End Sub
    Private Sub StrGr_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles StrGr.RowsAdded
        RaiseEvent RowsAdded(sender, e)
    End Sub
    Private Sub StrGr_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles StrGr.RowsRemoved
        RaiseEvent RowsRemoved(sender, e)

    End Sub

    Private Sub StrGr_RowLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.RowLeave
        RaiseEvent RowLeave(sender, e)

    End Sub


    ''' <summary>
    ''' Handling DataError keeps DataGridView from showing its default error dialog; instead the
    ''' label is shown with a fixed message and the exception is kept in its Tag. The label is
    ''' hidden again by a click on it or by the next completed cell edit.
    ''' </summary>
    Private Sub StrGr_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles StrGr.DataError
        Try
            LInfoError.Text = "Formato de datos incorrecto"
            LInfoError.Tag = e.Exception
            LInfoError.Visible = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub StrGr_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles StrGr.CellBeginEdit
        RaiseEvent CellBeginEdit(sender, e)
    End Sub

    Private Sub StrGr_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellEndEdit
        ' Order matters: the error label is cleared first, subscribers run next, and only then is
        ' the footer total recalculated, so any value a subscriber writes during CellEndEdit is
        ' included in the total.
        LInfoError.Visible = False
        RaiseEvent CellEndEdit(sender, e)
        ' Only the edited column is recomputed, and only if its footer column carries a Tag; other
        ' footer columns keep their previous values.
        If _PieActualizacionAutomatica Then PieActualizarTotales(e.ColumnIndex)


    End Sub
    Private Sub StrGr_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellEnter
        RaiseEvent CellEnter(sender, e)
    End Sub
    Private Sub StrGr_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellLeave
        RaiseEvent CellLeave(sender, e)
    End Sub
    Private Sub StrGr_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles StrGr.CellMouseDown
        RaiseEvent CellMouseDown(sender, e)
    End Sub

    Private Sub StrGr_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles StrGr.KeyDown
        ' The paste runs before KeyDownGrid is raised, so subscribers see Ctrl+V after StrGr.Pegar
        ' has already changed the cells.
        If e.Control AndAlso e.KeyCode = Keys.V Then
            StrGr.Pegar()
        End If

        RaiseEvent KeyDownGrid(sender, e)
    End Sub
    Private Sub StrGr_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles StrGr.KeyPress
        RaiseEvent KeyPressGrid(sender, e)
    End Sub
    Private Sub StrGr_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.RowEnter
        RaiseEvent RowEnter(sender, e)
    End Sub
    Private Sub StrGr_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles StrGr.UserDeletingRow
        RaiseEvent UserDeletingRow(sender, e)

    End Sub
    'SCROLL
    Private Sub StrGr_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles StrGr.Scroll
        ''VersEv20 más fácil y seguro de revisar, actualizar y mantener.
        Try

            ' Only horizontal scrolls are copied, because the footer shows one header line and has
            ' no vertical content to keep in step; any failure is ignored and ScrollGrid is still
            ' raised.
            If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
                StrGrPie.HorizontalScrollingOffset = StrGr.HorizontalScrollingOffset
            End If

        Catch ex As Exception

        End Try

        RaiseEvent ScrollGrid(sender, e)
    End Sub
    Private Sub StrGr_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles StrGr.ColumnAdded
        Try

            ' The footer column gets the same name with an empty header; the name is what
            ' StrGr_ColumnRemoved uses to find it again.
            StrGrPie.Columns.Add(e.Column.Name, "")

            ' Re-syncing the whole footer is required because the new column's width, display
            ' index and visibility are still the footer's defaults.
            PieComprobarColumnas()

        Catch ex As Exception

        End Try

    End Sub
    Private Sub StrGr_ColumnRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles StrGr.ColumnRemoved
        Try
            ' Removal is by name, so two main columns sharing one name would remove the first
            ' footer column with that name.
            StrGrPie.Columns.Remove(e.Column.Name)
            PieComprobarColumnas()
        Catch ex As Exception

        End Try

    End Sub
    ''Copia las propiedades de las columnas de la grid principal en la grid inferior.
    Public Function PieComprobarColumnas() As Boolean
        Try

            ' The footer is given NotSortable so clicking its headers, which hold totals, does not
            ' try to sort it.
            StrGrPie.Ordenacion = DataGridViewColumnSortMode.NotSortable
            For f As Integer = 0 To StrGr.Columns.Count - 1

                StrGrPie.Columns(f).Width = StrGr.Columns(f).Width
                StrGrPie.Columns(f).Frozen = StrGr.Columns(f).Frozen
                StrGrPie.Columns(f).Visible = StrGr.Columns(f).Visible
                StrGrPie.Columns(f).DisplayIndex = StrGr.Columns(f).DisplayIndex
                StrGrPie.Columns(f).DefaultCellStyle.Alignment = StrGr.Columns(f).DefaultCellStyle.Alignment
                ' The footer background is always light yellow, regardless of the main column's
                ' colour.
                StrGrPie.Columns(f).DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Handles both width and display-order changes, so dragging or resizing a main column keeps
    ''' the footer aligned.
    ''' </summary>
    Private Sub StrGr_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles StrGr.ColumnWidthChanged, StrGr.ColumnDisplayIndexChanged
        PieComprobarColumnas()


    End Sub

    'Tag de cada columna del pie guarda el tipo de actualización: Sumar, Media o Contar, seguido del formato.
    Public Function PieActualizarTotales(Optional Columna As Integer = -1) As Boolean
        Try
            If Columna = -1 Then
                For Each c As DataGridViewColumn In StrGrPie.Columns
                    PieActualizarTotales(c.Index)
                Next
                Return True
            End If
            ' An index past the last footer column returns False without touching anything;
            ' negative indexes other than -1 are not checked here and raise an exception that is
            ' caught below.
            If Columna > StrGrPie.ColumnCount - 1 Then
                Return False
            End If
            Dim col As DataGridViewColumn = StrGrPie.Columns.Item(Columna)
            'Columnas sin propiedad = no tienen Sumas, Media.. Se puede marcar como no visbles, pero llen menos memroia.
            If col.Tag Is Nothing Then
                ''''''No guarda propeidad:
                ''''''////por ejemplo despues de seleccionar un elemnto de la 1ª lista.
            Else
                Dim PropiedadTot As String = col.Tag.ToString()
                ''Guardamso lo que se haya incluido trasn la propiedad. En form se utilizará en PieSumar, PieMedia para indicar el formato. 
                ''El formato sólo se ocpa de indicar el numero de decimales..
                Dim Pos As Integer = InStr(PropiedadTot, "-")
                Dim Formato As String = ""
                ' Pos is 0 when there is no dash, which VB treats as False, so the format stays
                ' empty; "Contar" has no dash and gets no format.
                If Pos Then
                    Formato = PropiedadTot.Substring(Pos)
                End If

                ' Only the first five characters are compared, which is why the count tag "Contar"
                ' is matched as "Conta"; a Tag shorter than five characters throws and is reported
                ' in the message box below.
                Dim Elmento As String = PropiedadTot.Substring(0, 5)
                Select Case Elmento
                    Case "Sumar"
                        PieSumar(col.Index, Formato)
                    Case "Conta"
                        PieContar(col.Index)
                    Case "Media"
                        PieMedia(col.Index, Formato)
                End Select

            End If
            Return True
        Catch ex As Exception
            ' On any failure the error is shown to the user and the function returns False, the
            ' default value of its Boolean result.
            MsgBox(ex.ToString)

        End Try

    End Function
    ''' <summary>
    ''' Sums ValorD over every row of StrGr, writes the result as the footer header using the VB
    ''' Format function, and stores the Tag "Sumar-" plus the format so later automatic updates
    ''' repeat the same calculation. Example: values 1.5, 2 and 3 with format "0.00" give the header
    ''' "6.50" and the Tag "Sumar-0.00".
    ''' </summary>
    Public Function PieSumar(Columna As Integer, Optional Formato As String = "") As Boolean
        Try
            ' Every calculation makes the bottom panel visible, so assigning a total is enough to
            ' reveal the footer.
            Me.PanelInf.Visible = True
            Dim Suma As Double = 0
            ' Unlike PieContar and PieMedia, this loop covers all rows including the new-row
            ' placeholder and does no bounds check on Columna; a bad index throws and is reported
            ' below.
            For Colu As Integer = 0 To StrGr.Rows.Count - 1
                Suma = Suma + ValorD(Columna, Colu)
            Next

            StrGrPie.Columns(Columna).HeaderText = Format(Suma, Formato)
            StrGrPie.Columns(Columna).Tag = "Sumar" & "-" & Formato


            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Function

    ''' <summary>
    ''' Counts the data rows of StrGr and stores the Tag "Contar", which PieActualizarTotales later
    ''' matches by its first five letters.
    ''' </summary>
    Public Function PieContar(Columna As Integer) As Boolean

        Try
            If Columna > StrGrPie.ColumnCount - 1 Then
                Return False
            End If
            Me.PanelInf.Visible = True
            Dim Conta As Integer = StrGr.Rows.Count
            ' NewRowIndex is non-negative only while the grid shows its blank row for adding data;
            ' that row is not counted, so 5 rows with the blank row give 4.
            If StrGr.NewRowIndex >= 0 Then
                Conta = Conta - 1
            End If
            ' An empty format string makes Format use general formatting, so the count is shown as
            ' a plain integer.
            StrGrPie.Columns(Columna).HeaderText = Format(Conta, "")
            StrGrPie.Columns(Columna).Tag = "Contar"
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Function

    ''' <summary>
    ''' Averages ValorD over the data rows only and stores the Tag "Media-" plus the format.
    ''' Example: rows 2, 4 and 6 plus the blank new row give NumFilas 3, sum 12 and header 4.
    ''' </summary>
    Public Function PieMedia(Columna As Integer, Optional Formato As String = "") As Boolean
        Try
            Me.PanelInf.Visible = True
            Dim Suma As Double = 0
            Dim NumFilas As Integer = StrGr.Rows.Count
            If StrGr.NewRowIndex >= 0 Then

                NumFilas = NumFilas - 1
            End If
            ' The blank new row is always last in a DataGridView, so stopping at NumFilas - 1
            ' leaves it out of the sum.
            For Colu As Integer = 0 To NumFilas - 1
                Suma = Suma + ValorD(Columna, Colu)
            Next
            ''Media - probar intentar evitar división / 0
            If NumFilas Then
                Suma = Suma / NumFilas
                StrGrPie.Columns(Columna).HeaderText = Format(Suma, Formato)
            Else
                StrGrPie.Columns(Columna).HeaderText = ""
            End If

            StrGrPie.Columns(Columna).Tag = "Media" & "-" & Formato

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Function
    ''' <summary>
    ''' Computes a ratio of two columns' totals, such as a weighted average, and shows it in
    ''' Columna. By default it reuses the numbers already shown in the numerator and denominator
    ''' footer headers, so those columns should be summed first; footer headers "150" and "50" give
    ''' 3. This overload does not set the Tag, so any later automatic update of Columna follows
    ''' whatever Tag it already carries.
    ''' </summary>
    Public Function PieMedia(Columna As Integer, ColumnaNumerador As Integer, ColumnaDenominador As Integer, Optional Formato As String = "", Optional RecalcularSumasColumnas As Boolean = False) As Boolean
        Try
            Me.PanelInf.Visible = True
            Dim SumaNum As Double = 0
            Dim SumaDeno As Double = 0
            '''Primero obtenemos numerador y denominador.
            Dim HeadNum As String = StrGrPie.Columns(ColumnaNumerador).HeaderText
            Dim HeadDeno As String = StrGrPie.Columns(ColumnaDenominador).HeaderText
            ' If either header is not numeric, for example still empty, or a recalculation is
            ' requested, both sums are rebuilt from every row of StrGr, new-row placeholder
            ' included.
            If RecalcularSumasColumnas = False And IsNumeric(HeadNum) And IsNumeric(HeadDeno) Then
                SumaNum = CDbl(HeadNum)
                SumaDeno = CDbl(HeadDeno)
            Else
                SumaNum = 0
                For Colu As Integer = 0 To StrGr.Rows.Count - 1
                    SumaNum = SumaNum + ValorD(ColumnaNumerador, Colu)
                Next
                SumaDeno = 0
                For Colu As Integer = 0 To StrGr.Rows.Count - 1
                    SumaDeno = SumaDeno + ValorD(ColumnaDenominador, Colu)
                Next
            End If

            ''Media - probar intentar evitar división / 0
            If SumaDeno Then
                Dim Resul As Double = SumaNum / SumaDeno
                StrGrPie.Columns(Columna).HeaderText = Format(Resul, Formato)
            Else
                StrGrPie.Columns(Columna).HeaderText = ""
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Function

    Private Sub StrGr_RowHeadersWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StrGr.RowHeadersWidthChanged
        Try
            ' Keeping the row-header widths equal is what makes footer columns start at the same
            ' horizontal position as the main ones.
            StrGrPie.RowHeadersWidth = StrGr.RowHeadersWidth
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LInfoError.Click
        LInfoError.Visible = False
    End Sub

    Private Sub StrGrPie_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles StrGrPie.ColumnHeaderMouseDoubleClick
        ' Double-clicking a footer header recomputes that column using the operation stored in its
        ' Tag; a column without a Tag is left as is.
        PieActualizarTotales(e.ColumnIndex)
    End Sub

    Private Sub PieSumarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PieSumarMenuItem.Click
        Try
            ' Applies a sum with no format to the column last pressed in the footer, replacing its
            ' Tag and any format it had.
            If _PieColumna >= 0 Then PieSumar(_PieColumna)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub StrGrPie_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles StrGrPie.MouseDown
        ' Recording the column on every mouse press, before the context menu opens, is what lets
        ' the menu items know which column was right-clicked; HitTest gives -1 outside any column.
        _PieColumna = StrGrPie.HitTest(e.X, e.Y).ColumnIndex
    End Sub

    Private Sub PieContarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PieContarMenuItem.Click
        Try
            ' Turns the pressed footer column into a row count and sets its Tag to "Contar".
            If _PieColumna >= 0 Then PieContar(_PieColumna)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PieMediaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PieMediaMenuItem.Click
        Try
            ' Uses the single-column average with no format, so a ratio set up through the other
            ' PieMedia overload is replaced by a plain average.
            If _PieColumna >= 0 Then PieMedia(_PieColumna)
        Catch ex As Exception

        End Try

    End Sub

End Class
