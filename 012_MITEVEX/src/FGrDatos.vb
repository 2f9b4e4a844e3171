' Shows the result of an SQL query in one of two views: LV on tab 0 or the StrGr grid on tab 1.
' The caller reads the chosen rows back through FilaSeleccionada, Seleccion and SeleccionNombre,
' and can optionally edit, add or delete records. MostrarLista must run first: it stores the query
' and the __DB connection, works out the table name, applies the editing and selection options,
' and sets RellenarAlActivar so RellenaLista loads the data on the first Activated event. Edit,
' new and delete actions build a WHERE clause from the key columns of the cached schema table
' DT_Schema. The accept button either records the LV selection or saves the pending DataSet
' changes before closing with OK.
Imports System.Data.OleDb
Imports SW.Util
Imports System.Drawing.Printing
Imports EVROLIN

Public Class FGrDatos
    ''' <summary>
    ''' Created at load and shared by printing, page setup and printer setup, so choices made in
    ''' those dialogs persist while the form stays open.
    ''' </summary>
    Dim PSettings As PrinterSettings
    ''' <summary>
    ''' Current query. When it is empty at load, the query-dependent menus and buttons are hidden
    ''' and tab changes do nothing. SqlMenuItem can replace it at run time.
    ''' </summary>
    Dim SSQL As String
    ''' <summary>
    ''' One-shot flag set by MostrarLista and cleared on the first Activated event, so that
    ''' reactivating the form later does not run the query again.
    ''' </summary>
    Dim RellenarAlActivar As Boolean
    ''' <summary>
    ''' Checked for pending changes before saving, switching edit mode or changing tab. When it is
    ''' Nothing, GrabarCambios treats the form as having nothing to save.
    ''' </summary>
    Dim DS As DataSet
    ''' <summary>
    ''' Kept between searches, so "find next" reuses it and the search InputBox offers it as the
    ''' default.
    ''' </summary>
    Dim CadenaABuscar As String
    ''' <summary>
    ''' Table part of the query as returned by __Select_DimeTablas. A comma in it means several
    ''' tables, which forces selection-only mode and blocks editing and inserting.
    ''' </summary>
    Dim NombreTabla As String
    Dim ListaCampos() As String
    ''' <summary>
    ''' Cached schema rows, loaded lazily and reset when the SQL changes. DimeCondicionFilaActual
    ''' uses each row's position as the column index, so schema order must match display order.
    ''' </summary>
    Dim DT_Schema As DataTable
    ''' <summary>
    ''' When True, pressing Enter in LV accepts and closes the form instead of moving to the next
    ''' item.
    ''' </summary>
    Dim ListadoSoloSeleccion As Boolean
    Dim StrBaseDatos As __DB
    ''' <summary>
    ''' Set to True only after a load that took ten seconds or less, and never set back to False
    ''' here. Once a fast load happens, every edit, insert or grid delete reloads the list.
    ''' </summary>
    Dim ReahacerListadoAlEditar As Boolean
    ''' <summary>
    ''' Passed to LV_Rellenar for LV columns. On the grid tab, entries with Sumar set get a footer
    ''' total.
    ''' </summary>
    Public PropColumnas() As Form.Control.LV.PropiedadesColumnas
#Region "PROPIEDADES"
    ''' <summary>
    ''' Text of every column of the first selected item, filled by AsignarSeleccion. It is left
    ''' unchanged when nothing is selected.
    ''' </summary>
    Public FilaSeleccionada() As String
    Public Seleccion As String 'Separada por comas
    Public SeleccionNombre As String 'Para el primer valor seleccionado 
    Public z_InfoListado As String
#End Region

    ''' <summary>
    ''' Passes straight through to the grid's DataSource. RellenaLista and RellenaSchemaTable also
    ''' assign that property, so a value set here can be replaced.
    ''' </summary>
    Public Property DataSource() As Object
        Get
            Return StrGr.DataGr.DataSource
        End Get
        Set(ByVal Value As Object)
            StrGr.DataGr.DataSource = Value
        End Set
    End Property


    ''' <summary>
    ''' Accept button, also reached by F3 and by Enter in a selection-only LV. Tab 0 records the
    ''' selection and tab 1 saves changes after confirmation. The form closes with OK only if that
    ''' step returned True, so a failed or refused save keeps it open.
    ''' </summary>
    Private Sub BCerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCerrar.Click, CerrarMenuItem.Click
        Try
            Dim R As Boolean

            If TabC.SelectedIndex = 0 Then
                R = AsignarSeleccion(",")
            Else
                R = GrabarCambios(True)
            End If
            If R Then
                Me.Text = "Cerrando..."
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Example: selected items with texts "7" and "9" give Seleccion "7,9". SeleccionNombre is the
    ''' second column of the first selected item. With no selection, both strings stay empty and the
    ''' function still returns True.
    ''' </summary>
    Private Function AsignarSeleccion(Optional ByVal Separador As String = ",") As Boolean
        Try
            Seleccion = ""
            SeleccionNombre = ""

            If LV.SelectedItems.Count > 0 Then
                ' One slot per LV column. The loop below expects the first selected item to have a
                ' subitem for every column.
                ReDim FilaSeleccionada(LV.Columns.Count - 1)
                FilaSeleccionada(0) = LV.SelectedItems(0).Text
                For I = 1 To LV.Columns.Count - 1
                    FilaSeleccionada(I) = LV.SelectedItems(0).SubItems(I).Text
                Next

                For I = 0 To LV.SelectedItems.Count - 1
                    If I = 0 Then
                        ' Guards against items with only one column, which would have no name
                        ' column.
                        If LV.SelectedItems(0).SubItems.Count > 1 Then
                            SeleccionNombre = LV.SelectedItems(0).SubItems(1).Text
                        End If
                    Else
                        Seleccion = Seleccion & Separador
                    End If
                    Seleccion = Seleccion & LV.SelectedItems(I).Text
                Next
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function


    Private Sub BCopiar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCopiar.Click
        CopiarLista()
    End Sub

    Private Sub BMostrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BMostrar.Click
        RellenaLista()
    End Sub

    ''' <summary>
    ''' Loading here rather than in MostrarLista lets the form paint before the query runs. The flag
    ''' is cleared first, so a failed load is not retried on the next activation.
    ''' </summary>
    Private Sub FGrDatos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Try
            If RellenarAlActivar Then
                RellenarAlActivar = False
                RellenaLista()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entry point. A modal call returns the ShowDialog result, so the selection fields are valid
    ''' after OK. With FormularioPadre the form opens as an MDI child and OK returns immediately,
    ''' before the user has chosen anything.
    ''' </summary>
    Public Function MostrarLista(ByRef DB As __DB, ByVal InstruccionSQL As String, _
                                 Optional ByVal Titulo As String = "", Optional ByVal PantallaCompleta As Boolean = False, _
                                 Optional ByVal Editable As Boolean = False, Optional ByVal ListaTipoLv As Boolean = False, _
                                 Optional ByVal SoloSeleccion As Boolean = False, Optional ByVal MultiSeleccion As Boolean = False, _
                                Optional ByVal FormularioPadre As System.Windows.Forms.Form = Nothing) As DialogResult
        Try
            Dim tsql As String
            tsql = ""

            SSQL = InstruccionSQL
            StrBaseDatos = DB

            ' tsql is passed in empty and afterwards split as the field list. NombreTabla receives
            ' the table part of the query.
            NombreTabla = __DB.__SQL.__Select_DimeTablas(InstruccionSQL, tsql, "")
            ' Example: a table part of "CLIENTES,PEDIDOS" forces selection-only mode whatever the
            ' caller asked for.
            If InStr(NombreTabla, ",") > 0 Then SoloSeleccion = True
            ListaCampos = tsql.Split(","c)

            ' Changing Checked raises ModoEdicionMenuItem_CheckedChanged, which updates buttons
            ' and grid selection mode. The lines below then override some of those settings.
            ModoEdicionMenuItem.Checked = Editable
            StrGr.DataGr.ReadOnly = Not Editable
            BGrabar.Visible = Editable

            MultiSeleccionMenuItem.Checked = MultiSeleccion
            LV.MultiSelect = MultiSeleccion

            If Titulo <> "" Then Me.Text = Titulo
            If PantallaCompleta Then Me.WindowState = FormWindowState.Maximized
            ' SSQL is already set at this point. A tab change here therefore raises
            ' TabC_SelectedIndexChanged, which saves and loads the list before the form is shown.
            If ListaTipoLv Then
                TabC.SelectedIndex = 0
            Else
                TabC.SelectedIndex = 1
            End If

            ' Selection-only mode hides every editing control and shows Cancel, so the user can
            ' only pick rows or back out.
            If SoloSeleccion = True Then
                StrGr.DataGr.ReadOnly = True
                ListadoSoloSeleccion = True
                ModoEdicionMenuItem.Checked = False
                DatosMenuItem.Visible = False
                BNuevo.Visible = False
                BAbrir.Visible = False
                BGrabar.Visible = False
                BBorrar.Visible = False
                BCancelar.Visible = True
            Else
                ListadoSoloSeleccion = False
                BCancelar.Visible = False
            End If

            RellenarAlActivar = True
            ' Without a parent the call blocks until the dialog closes. With a parent the form is
            ' non-modal inside the MDI container.
            If FormularioPadre Is Nothing Then
                Return Me.ShowDialog
            Else
                Me.MinimizeBox = True
                Me.MdiParent = FormularioPadre
                Me.Show()
                Return System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return System.Windows.Forms.DialogResult.Cancel
        End Try
    End Function

    ''' <summary>
    ''' TerminarEdicion commits the cell being edited so DS sees it. The function returns True when
    ''' there is nothing to save. It returns False only when DataGr_GrabaCambios reports failure or
    ''' an exception occurs.
    ''' </summary>
    Private Function GrabarCambios(Optional ByVal PedirConfirmacion As Boolean = False) As Boolean
        Try
            Me.StrGr.DataGr.TerminarEdicion()

            If Not DS Is Nothing Then
                If DS.HasChanges Then
                    If StrBaseDatos.DataGr_GrabaCambios(Me.StrGr.DataGr, DS, PedirConfirmacion) Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGrabar.Click
        GrabarCambios()
    End Sub

    ''' <summary>
    ''' Replaces the grid's data with the schema of SSQL. The menu item is visible only on the grid
    ''' tab.
    ''' </summary>
    Private Function RellenaSchemaTable() As Boolean
        Try
            Me.StrGr.DataGr.DataSource = StrBaseDatos.DimeSchemaTable(SSQL)
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Loads the active tab: LV through LV_Rellenar, the grid through DataGr_RellenaLista. The
    ''' button caption is swapped for a progress text and restored in Finally. The elapsed time
    ''' decides whether edits trigger reloads.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Dim BOldt As String = ""
        Try
            Dim Inicio As Date = Now()
            BOldt = BMostrar.Text
            BMostrar.Text = "Rellenando.."
            LInfo.Text = ""
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            If TabC.SelectedIndex = 0 Then
                'Listview: TipoLV
                If IsNothing(DT_Schema) Then
                    DT_Schema = StrBaseDatos.DimeSchemaTable(SSQL)
                End If
                Dim nr As Long
                nr = StrBaseDatos.LV_Rellenar(LV, SSQL, DT_Schema, PropColumnas, False, 0, True, False)
                ToolTip1.SetToolTip(BMostrar, nr & " registros")
                LInfo.Text = nr & " registros"
                ' Errors from selecting or focusing are ignored so that a loaded list never counts
                ' as a failed load.
                Try
                    If LV.Items.Count > 0 Then
                        LV.Items(0).Selected = True
                    End If
                    LV.Select()
                    LV.Focus()
                Catch ex As Exception

                End Try
                'Muevo el foco al listado
            Else
                ToolTip1.SetToolTip(BMostrar, "")
                Dim RecalculaColumnas As Boolean = False
                ' No columns means this is the first grid fill. The saved layout is read only
                ' after filling, once there are columns to apply it to.
                If StrGr.StrGr.ColumnCount = 0 Then RecalculaColumnas = True
                StrBaseDatos.DataGr_RellenaLista(Me.StrGr.DataGr, DS, SSQL)
                Me.StrGr.DataGr.ColocarAlineaciones()
                ' Footer shows a row count on column 0, plus sums for the columns whose
                ' PropColumnas entry has Sumar set.
                If Not PropColumnas Is Nothing Then
                    Me.StrGr.PieContar(0)
                    For I = 0 To PropColumnas.GetUpperBound(0)
                        With PropColumnas(I)
                            If .Sumar Then
                                StrGr.PieSumar(.Columna, "")
                            End If
                        End With
                    Next
                End If

                If RecalculaColumnas Then StrGr.StrGr.LeerLayout("")
            End If
            ColocaColor()
            ' Example: a 4-second load enables automatic reloads after edits. A 15-second load
            ' leaves the flag as it was.
            If EVROLIN.Datos.Fecha.Diferencia_Segundos(Inicio, Now()) <= 10 Then ReahacerListadoAlEditar = True
            Return True
        Catch ex As Exception
            ' Full error text is kept on BError so BError_Click can show it again later.
            BError.Tag = ex.ToString
            BError.Visible = True
            MsgBox(ex.ToString & vbCrLf & SSQL)
            BMostrar.Text = BOldt
            Return False
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            BMostrar.Text = BOldt
        End Try
    End Function


    ''' <summary>
    ''' LV always gets a light grey background. The grid's background depends on whether it is
    ''' read-only, giving a visual hint of edit mode.
    ''' </summary>
    Private Function ColocaColor() As Boolean
        Try
            If TabC.SelectedIndex = 0 Then
                LV.BackColor = Color.WhiteSmoke
            ElseIf StrGr.DataGr.ReadOnly Then
                StrGr.DataGr.BackColor = SystemColors.ControlLightLight
            Else
                StrGr.DataGr.BackColor = SystemColors.Window
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Tab 0 delegates the search to Form.Control.LV.BuscarTexto. Tab 1 scans grid cells row by
    ''' row, starting just after the current cell, and moves the current cell to the first value
    ''' containing the text.
    ''' </summary>
    Private Function BuscarTexto() As Boolean
        Dim I As Integer
        Try
            Select Case TabC.SelectedIndex
                Case 0
                    Form.Control.LV.BuscarTexto(LV, False, CadenaABuscar)
                Case 1
                    Dim NC As Integer
                    Dim Fila As Integer
                    Dim Valor As String

                    If CadenaABuscar = "" Then
                        Return False
                    End If

                    LInfo.Text = "Buscando..."
                    LInfo.Refresh()
                    NC = StrGr.DataGr.ColumnCount
                    Fila = StrGr.DataGr.CurrentCell.RowIndex
                    I = StrGr.DataGr.CurrentCell.ColumnIndex

                    ' Example with 3 columns and the current cell at row 2, column 2: since 2 >=
                    ' NC - 1, the next cell checked is row 3, column 0. The loop is left only
                    ' through a match or through the Catch block.
                    Do While True
                        If I >= NC - 1 Then
                            Fila = Fila + 1
                            I = 0
                        Else
                            I = I + 1
                        End If
                        Valor = Convert.ToString(StrGr.DataGr.Item(I, Fila).Value)
                        If InStr(Valor, CadenaABuscar) > 0 Then
                            StrGr.DataGr.CurrentCell = StrGr.DataGr.Item(I, Fila)
                            Return True
                        End If
                    Loop
            End Select
            LInfo.Text = ""
            Return True
        Catch ex As Exception
            MsgBox("No encontrado")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a WHERE condition for the selected LV item or current grid row from the key columns
    ''' of DT_Schema. Example: keys ID at position 0 and LINEA at position 2 give "ID = &lt;v0&gt;
    ''' AND LINEA = &lt;v2&gt;", each value formatted by FormateaValor for its data type. Returns ""
    ''' when there is no selection, several tables, no schema or no keys.
    ''' </summary>
    Private Function DimeCondicionFilaActual() As String
        Try
            Dim Campo As String
            Dim CampoF As String
            Dim ValorC As String
            Dim Condiciones As String = ""
            Dim TCampos As String = ""
            Dim DR As DataRow
            Dim I As Integer
            Dim TCampo As String
            Dim Contador As Integer

            If TabC.SelectedIndex = 0 Then
                If LV.SelectedItems.Count = 0 Then
                    Return ""
                End If
            ElseIf StrGr.DataGr.CurrentCell Is Nothing OrElse StrGr.DataGr.CurrentCell.RowIndex < 0 Then
                Return ""
            End If

            ' A condition on one table's keys cannot identify a row of a multi-table query.
            If InStr(NombreTabla, ",") > 0 Then
                MsgBox("No se puede editar cuando existen más de una tabla en la consulta")
                Return ""
            End If

            If IsNothing(DT_Schema) Then DT_Schema = StrBaseDatos.DimeSchemaTable(SSQL)
            If IsNothing(DT_Schema) Then
                MsgBox("No existe definición de la estructura de la tabla")
                Return ""
            End If
            I = 0
            For Each DR In DT_Schema.Rows
                If CType(DR("IsKey"), Boolean) Then
                    Contador = Contador + 1
                    If TCampos = "" Then
                        TCampos = ","
                    End If
                    ' BaseColumnName is the real table column used in the SQL. The value itself is
                    ' read by position I.
                    CampoF = DR("BaseColumnName").ToString()
                    Campo = DR("ColumnName").ToString()
                    TCampo = DR("DataType").ToString()
                    TCampos = TCampos & CampoF
                    TCampos = TCampos & ","
                    If TabC.SelectedIndex = 0 Then
                        If I = 0 Then
                            ValorC = LV.SelectedItems(0).Text
                        Else
                            ValorC = LV.SelectedItems(0).SubItems(I).Text
                        End If
                    Else
                        ValorC = StrGr.DataGr.Item(I, StrGr.DataGr.CurrentCell.RowIndex).Value.ToString
                    End If
                    ValorC = StrBaseDatos.Info.FormateaValor(TCampo, ValorC)
                    Dim Cond As String
                    Cond = CampoF.Trim & " = " & ValorC
                    If Condiciones = "" Then
                        Condiciones = Cond
                    Else
                        Condiciones = Condiciones & " AND " & Cond
                    End If
                End If
                I = I + 1
            Next
            ' With no keys the result is empty, so the caller also shows its own "select a row"
            ' message after this one.
            If Contador = 0 Then
                MsgBox("No existen campos clave")
            End If
            Return Condiciones
        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Restricts the original query to the current row's keys and opens that single row in
    ''' FEdRegistro. When reloads are enabled, the list is refreshed and the previous LV position is
    ''' reselected.
    ''' </summary>
    Private Sub BAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbrir.Click, EditarRegistroMenuItem.Click

        Dim Condiciones As String
        Dim FEd As FEdRegistro
        Try
            FEd = New FEdRegistro()
            Condiciones = DimeCondicionFilaActual()

            If Condiciones <> "" Then
                Dim ssqlnuevo0 As String
                ssqlnuevo0 = __DB.__SQL.__Select_ColocaCondicion(SSQL, Condiciones, "")
                FEd.EditarRegistro(StrBaseDatos, ssqlnuevo0, "", DT_Schema)
                If ReahacerListadoAlEditar Then
                    If TabC.SelectedIndex = 0 Then
                        Dim I As Integer
                        ' The index is saved before RellenaLista, because reloading replaces all
                        ' items.
                        If LV.SelectedItems.Count > 0 Then I = LV.SelectedItems(0).Index
                        RellenaLista()
                        LV.SelectedItems.Clear()
                        LV.Items(I).Selected = True
                        LV.Items(I).Focused = True
                        LV.EnsureVisible(I)
                    Else
                        RellenaLista()
                    End If
                End If
            Else
                MsgBox("SELECCIONE LA FILA A EDITAR")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the current row's query as a template when a row is selected, otherwise the whole
    ''' query. The list is reloaded afterwards only when reloads are enabled.
    ''' </summary>
    Private Sub BNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo.Click, NuevoRegistroMenuItem.Click
        Dim Condiciones As String
        Dim Fed As FEdRegistro
        Dim SSQLW As String
        Try
            Fed = New FEdRegistro()
            SSQLW = ""
            If InStr(NombreTabla, ",") > 0 Then
                MsgBox("No permitido cuando existe más de una tabla en la consulta")
                Exit Sub
            Else
                'Utilizo la instrucción original
                Condiciones = DimeCondicionFilaActual()

                If Condiciones <> "" Then
                    SSQLW = __DB.__SQL.__Select_ColocaCondicion(SSQL, Condiciones, "")
                Else
                    SSQLW = SSQL
                End If
                Fed.NuevoRegistro(StrBaseDatos, SSQLW, "", DT_Schema)
                If ReahacerListadoAlEditar Then RellenaLista()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid layout only when the grid has columns. Errors are ignored so that closing is
    ''' never blocked.
    ''' </summary>
    Private Sub FGrDatos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Me.StrGr.StrGr.ColumnCount > 0 Then
                StrGr.StrGr.GuardarLayout("")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Outside edit mode, Enter moves focus to the accept button rather than acting on the grid. F3
    ''' accepts in any mode.
    ''' </summary>
    Private Sub FGrDatos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If ModoEdicionMenuItem.Checked Then
                        Exit Sub
                    Else
                        BCerrar.Focus()
                    End If
                Case Keys.F3
                    BCerrar_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Asks for confirmation, then deletes the current row by its key condition. Example: table
    ''' CLIENTES with condition "ID = 5" runs "DELETE FROM CLIENTES WHERE ID = 5".
    ''' </summary>
    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar.Click, BorrarRegistroMenuItem.Click
        Dim Condiciones As String
        Dim FEd As FEdRegistro
        Dim SSQLW As String
        Dim FilasAfectadas As Integer
        Try
            If MsgBox("¿Desea borrar el registro actual?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Try
                    FEd = New FEdRegistro()
                    Condiciones = DimeCondicionFilaActual()

                    If Condiciones <> "" Then
                        ' With an empty field argument this returns only the table part, which
                        ' becomes the DELETE target.
                        SSQLW = __DB.__SQL.__Select_DimeTablas(SSQL, "", "")
                        If InStr(SSQLW, ",") > 0 Then
                            MsgBox("No se puede borrar registros cuando hay combinaciones de varias tablas")
                            Exit Sub

                        Else
                            SSQLW = "DELETE FROM " & SSQLW & " WHERE " & Condiciones
                            FilasAfectadas = StrBaseDatos.EjecutarSql(SSQLW, False)
                            If FilasAfectadas > 0 Then
                                DarMensaje("Borrado")

                                ' LV drops the item locally without requerying, while the grid is
                                ' reloaded from the database.
                                If TabC.SelectedIndex = 0 Then
                                    LV.Items.Remove(LV.SelectedItems(0))
                                Else
                                    RellenaLista()
                                End If
                            Else
                                ' Zero affected rows shows the executed statement, so the key
                                ' condition can be inspected.
                                MsgBox("Se han borrado " & FilasAfectadas & " registros." & vbCrLf & SSQLW)
                            End If
                        End If
                    Else
                        MsgBox("SELECCIONE LA FILA A BORRAR")
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In selection-only lists Enter accepts the highlighted item. Otherwise it acts like the Down
    ''' arrow and moves to the next item.
    ''' </summary>
    Private Sub LV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LV.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If ListadoSoloSeleccion Then
                    BCerrar_Click(Nothing, Nothing)
                Else
                    System.Windows.Forms.SendKeys.Send("{DOWN}")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FGrDatos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            PSettings = New PrinterSettings
            Seleccion = ""
            SeleccionNombre = ""

            ' Without a query there is nothing to reload, export or edit, so those controls and
            ' their separators are hidden.
            If SSQL = "" Then
                ModoEdicionMenuItem.Checked = False
                RehacerListadoMenuItem.Visible = False
                OrigenListadoMenuItem.Visible = False
                ExportarListaMenuItem.Visible = False
                BMostrar.Visible = False
                ChEditar.Visible = False

                Sep1.Visible = False
                Sep2.Visible = False
                Sep3.Visible = False

            End If

            ' Attaches the copy popup menu to LV right-clicks.
            Form.Control.LV.Evento_MouseDown_PopUpMenuCopiar(LV)

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Splits z_InfoListado at its first line feed into two header lines and replaces the remaining
    ''' line breaks with " - ". Example: "Ventas\nEnero\nFebrero" gives Info "Ventas" and Info2
    ''' "Enero - Febrero". Print errors are ignored.
    ''' </summary>
    Private Sub MenuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BImprimir.Click, ImprimirMenuItem.Click
        Dim pos As Integer
        Dim Info, Info2 As String
        Try
            Info = Me.z_InfoListado
            If Info Is Nothing Then Info = ""
            Info2 = ""
            pos = InStr(Info, vbLf)
            If pos > 0 Then
                Info2 = Info.Substring(pos)
                Info = Info.Substring(0, pos - 1)
            End If
            Info = Info.Replace(vbCrLf, " - ")
            Info = Info.Replace(vbLf, " - ")
            Info = Info.Replace(vbCr, " - ")
            Info2 = Info2.Replace(vbCrLf, " - ")
            Info2 = Info2.Replace(vbLf, " - ")
            Info2 = Info2.Replace(vbCr, " - ")

            ' LV.Visible decides which view is printed, so the printout follows whichever tab is
            ' showing.
            If LV.Visible Then
                Form.Control.LV.Imprimir(LV, Me.Text, Info, Info2, PSettings)
            Else
                Form.Control.__DataGr.__Imprimir(StrGr.DataGr.DataGr, Me.Text, Info, Info2, PSettings)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty path from the save dialog means the user cancelled. The result is True even when
    ''' generation fails, because that case is already reported by a message.
    ''' </summary>
    Private Function ExportarXML(ByVal SoloEstructura As Boolean) As Boolean
        Try
            Dim Archivo As String = Util.FormGuardarArchivo("Archivo XML destino", "*.xml", "Archivos XML|*.xml")
            If Archivo <> "" Then
                If StrBaseDatos.XML_GeneraArchivo(SSQL, "", Archivo, False, False, SoloEstructura) Then
                    MsgBox("Ha sido creado " & Archivo)
                Else
                    MsgBox("Fallo al crear " & Archivo)
                End If
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes with Cancel, so a modal caller can tell that no selection was accepted.
    ''' </summary>
    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Me.Text = "Cancelado.."
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub RehacerListadoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RehacerListadoMenuItem.Click
        RellenaLista()
    End Sub

    Private Sub ConfiguracionPaginaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionPaginaMenuItem.Click
        Try
            ' Changes made here are kept in PSettings for later prints.
            MITEVEX.Impresora.PrepararPagina(PSettings)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exports from LV only, with the chosen separator and an optional header line. "tab" in any
    ''' letter case becomes a tab character. An empty answer, including a cancelled InputBox, is
    ''' rejected.
    ''' </summary>
    Private Sub ExportarTextoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarTextoMenuItem.Click
        Dim Archivo As String
        Dim CabeceraS As Boolean
        Dim Separador As String
        Dim Separador2 As String
        Try
            If TabC.SelectedIndex <> 0 Then
                MsgBox("Pase a la lista tipo selección antes de exportar: Pestaña-Lista")
                Exit Sub
            End If

            Archivo = Util.FormGuardarArchivo("Nombre del archivo", "", "")
            If Archivo <> "" Then
                Separador = InputBox("Separador de campos: (TAB=Tabulador)", , "TAB")
                Separador2 = Separador.ToUpper
                If Separador2 = "" Then
                    MsgBox("Separador incorrecto")
                    Exit Sub
                ElseIf Separador2 = "TAB" Then
                    Separador = vbTab
                End If
                If MsgBox("¿Omito la línea de cabecera?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    CabeceraS = False
                Else
                    CabeceraS = True
                End If
                Form.Control.LV.ExportarArchivo(LV, Archivo, False, CabeceraS, Separador)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ExportarXMLDatosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarXMLDatosMenuItem.Click
        ExportarXML(False)
    End Sub

    Private Sub ExportarXmlEstructuraMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarXmlEstructuraMenuItem.Click
        ExportarXML(True)
    End Sub

    Private Sub CopiarListaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarListaMenuItem.Click
        CopiarListadoCompleto()
    End Sub

    ''' <summary>
    ''' Runs SSQL again through the connection and copies the full result with tab and CRLF
    ''' separators. This is independent of what is displayed. The form title shows progress and is
    ''' restored in Finally.
    ''' </summary>
    Private Function CopiarListadoCompleto() As Boolean
        Dim BOldt As String = ""
        Try
            BOldt = Me.Text
            Me.Text = "Copiando.."
            StrBaseDatos.CopiarAlPortapapeles(SSQL, vbTab, vbCrLf)
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        Finally
            Me.Text = BOldt
        End Try
    End Function

    ''' <summary>
    ''' True as the first argument to CopiarListado copies only the selected grid content.
    ''' CopiarLista passes False for the whole grid.
    ''' </summary>
    Private Function CopiarSeleccion() As Boolean
        Try
            If TabC.SelectedIndex = 0 Then
                'Listview: TipoLV
                Return MITEVEX.Form.Control.LV.Copiar(LV, True, False)
            Else
                Return StrGr.DataGr.CopiarListado(True, False)
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub CopiarSeleccionadoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarSeleccionadoMenuItem.Click
        CopiarSeleccion()
    End Sub

    Private Sub BuscarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripMenuItem.Click
        Try
            ' The previous search text is offered as the default, and the search runs immediately.
            CadenaABuscar = InputBox("Texto a buscar:", , CadenaABuscar)
            BuscarTexto()
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub BuscarSiguienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarSiguienteToolStripMenuItem.Click
        Try
            BuscarTexto()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    Private Sub SeleccionarTodoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoMenuItem.Click
        Try
            If TabC.SelectedIndex = 0 Then
                'Listview: TipoLV
                Form.Control.LV.SeleccionarTodo(LV, False)
            Else
                MsgBox("No disponible")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub MultiSeleccionMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiSeleccionMenuItem.Click
        Try
            Me.MultiSeleccionMenuItem.Checked = Not MultiSeleccionMenuItem.Checked
            Me.LV.MultiSelect = MultiSeleccionMenuItem.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pending changes are saved, with confirmation, before the mode switches. Edit mode uses cell
    ''' selection and shows the record buttons, while read mode uses full-row selection. ChEditar is
    ''' synced afterwards, and its handler writes back the same value, so the event does not loop.
    ''' </summary>
    Private Sub ModoEdicionMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModoEdicionMenuItem.CheckedChanged
        Dim Modo As Boolean
        Try
            If Not DS Is Nothing Then
                If DS.HasChanges Then
                    GrabarCambios(True)
                End If
            End If
            Modo = ModoEdicionMenuItem.Checked
            BGrabar.Visible = Modo
            StrGr.DataGr.ReadOnly = Not Modo

            SeparadorEditar.Visible = Modo
            NuevoRegistroMenuItem.Visible = Modo
            EditarRegistroMenuItem.Visible = Modo
            BorrarRegistroMenuItem.Visible = Modo
            SeparadorBorrar.Visible = Modo

            BNuevo.Visible = Modo
            BAbrir.Visible = Modo
            BBorrar.Visible = Modo

            If Modo Then
                StrGr.DataGr.SelectionMode = DataGridViewSelectionMode.CellSelect
            Else
                StrGr.DataGr.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End If

            ChEditar.Checked = Me.ModoEdicionMenuItem.Checked 'Cuando no hay barra de menú en el formulario principal


            ColocaColor()
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' DT_Schema is cleared because a new query can have different key columns. The list is then
    ''' reloaded.
    ''' </summary>
    Private Sub SqlMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SqlMenuItem.Click
        Dim SSQLnuevo As String
        Try
            SSQLnuevo = SSQL
            If Util.StrInputBox("Instrucción SQL", SSQLnuevo, False, False, "", False, True, False, False) Then
                SSQL = SSQLnuevo
                DT_Schema = Nothing
                BMostrar_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub SchemaTableMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchemaTableMenuItem.Click
        RellenaSchemaTable()
    End Sub

    Private Sub CamposClaveMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CamposClaveMenuItem.Click
        Dim Lista() As String
        Dim P As String
        Dim txt As String
        Try
            txt = ""
            ' Key fields of SSQL are shown one per line in a message box.
            Lista = StrBaseDatos.Info.DimeClaves(SSQL, 0)
            For Each P In Lista
                txt = txt & vbCrLf & P
            Next
            MsgBox(txt)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the last load error stored in Tag. With no stored text, the button hides itself.
    ''' </summary>
    Private Sub BError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BError.Click
        If BError.Tag.ToString <> "" Then
            MsgBox(BError.Tag.ToString)
        Else
            BError.Visible = False
        End If
    End Sub

    Private Sub ConfiguracionImpresoraMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionImpresoraMenuItem.Click
        Try
            MITEVEX.Impresora.Mostrar(PSettings)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' On tab 0 this copies the same as CopiarSeleccion. On the grid it copies the whole list.
    ''' </summary>
    Private Function CopiarLista() As Boolean
        Try
            If TabC.SelectedIndex = 0 Then
                'Listview: TipoLV
                Return MITEVEX.Form.Control.LV.Copiar(LV, True, False)
            Else
                Return StrGr.DataGr.CopiarListado(False, False)
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub CopiarListaCompletaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarListaCompletaMenuItem.Click
        CopiarLista()
    End Sub

    ''' <summary>
    ''' Saves pending changes, relabels the accept button (accept for LV, close for grid), toggles
    ''' tab-specific menus and reloads the new view. n blocks reentry while saving.
    ''' </summary>
    Private Sub TabC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabC.SelectedIndexChanged
        Dim esLV As Boolean
        Try
            If SSQL = "" Then Exit Sub
            If n Then Exit Sub
            n = True
            GrabarCambios(True)
            If TabC.SelectedIndex = 0 Then
                BCerrar.Text = "(F3) &Aceptar"
                BCerrar.Image = Me.ImageList1.Images(1)
                esLV = True
            Else
                BCerrar.Text = "(F3) Cerr&ar"
                BCerrar.Image = Me.ImageList1.Images(0)
                esLV = False
            End If
            MultiSeleccionMenuItem.Visible = esLV
            SchemaTableMenuItem.Visible = Not esLV
            n = False

            Me.SeleccionarTodoMenuItem.Visible = esLV
            Me.SeparadorSeleccionarTodo.Visible = esLV
            RellenaLista()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reentrancy guard for TabC_SelectedIndexChanged.
    ''' </summary>
    Private n As Boolean
    ''' <summary>
    ''' Mirrors the check box into ModoEdicionMenuItem and sets the icon and grid selection mode.
    ''' Modo is always True, so the second Case matches a checked box.
    ''' </summary>
    Private Sub ChEditar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChEditar.CheckedChanged
        Dim Modo As Boolean = True
        Try
            ModoEdicionMenuItem.Checked = ChEditar.Checked
            Select Case ChEditar.Checked
                Case False
                    ChEditar.ImageIndex = 0
                    StrGr.DataGr.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Case Modo
                    ChEditar.ImageIndex = 1
                    StrGr.DataGr.SelectionMode = DataGridViewSelectionMode.CellSelect
            End Select

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the text used as header lines when printing.
    ''' </summary>
    Private Sub InfoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoMenuItem.Click
        Dim Info As String
        Try
            Info = Me.z_InfoListado
            If Util.StrInputBox("Información del listado:", Info, False, False, "", False, True, False, False) Then
                Me.z_InfoListado = Info
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a footer total with a user-chosen format, "0.00" by default, for the grid's current
    ''' column. The list is reloaded so the footer is recalculated.
    ''' </summary>
    Private Sub SumarColumnaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SumarColumnaToolStripMenuItem.Click
        Dim Columna As Integer
        Dim Formato As String
        Try
            If StrGr.StrGr.CurrentCell Is Nothing Then
                MsgBox("Situe el cursor en la columna a sumar (sólo listado tipo grid)")
            Else
                Columna = StrGr.StrGr.CurrentCell.ColumnIndex
                Formato = "0.00"
                If Util.StrInputBox("Formato:", Formato, False, False, "", False, False, False, False) Then
                    Me.StrGr.PieSumar(Columna, Formato)
                    RellenaLista()
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
End Class
