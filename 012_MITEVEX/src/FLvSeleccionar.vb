' A selection dialog that lists rows from an in-memory DataTable or from a SQL query run through a
' __DB object, lets the user narrow them with a text filter, and returns the chosen rows. Each of
' the three constructors stores its data source and passes the display options to PonerOpciones.
' The Load handler then places the form, decides whether the filter box shows and calls RellenaLV.
' RellenaLV rebuilds the list from the stored source plus the LIKE condition from
' DimeCondicionFiltro, and F5, the list button and Enter or Down in the filter box run it again.
' Aceptar writes the result into the public fields z_Seleccion and z_DtSeleccion, and sets
' DialogResult OK only when the text result is not empty.
Imports SL.Sistema
Imports SW.Util
Imports SW.Form.Control.ListView
Imports SW.Form.Posicion

Public Class FLvSeleccionar

    ' Para seleccionar elementos en lenguaje natural

    Public z_Titulo As String
    Public z_OcultarBotonPropiedades As Boolean
    ''' <summary>
    ''' Row limit passed to both fill routines. When it is above zero and the list ends with exactly
    ''' that many items, the status text marks the count as the maximum.
    ''' </summary>
    Public z_NumeroMaximoFilas As Integer
    'SQL a ejecutar
    Public z_DB As __DB
    ''' <summary>
    ''' Full statement. RellenaLV runs it unchanged unless both z_SqlCampos and z_SqlTablas are
    ''' non-empty, in which case the parts below win.
    ''' </summary>
    Public z_Sql As String
    ''' <summary>
    ''' Parts of a SELECT. RellenaLV joins them with SELECT, FROM, WHERE, GROUP BY and ORDER BY, and
    ''' ANDs the filter condition into the WHERE.
    ''' </summary>
    Public z_SqlCampos As String
    Public z_SqlTablas As String
    Public z_SqlCondicion As String
    Public z_SqlAgrupacion As String
    Public z_SqlOrden As String
    ''' <summary>
    ''' Initial filter text, copied into the filter box on Load. After that only the box text is
    ''' read.
    ''' </summary>
    Public z_Filtro As String
    ''' <summary>
    ''' Comma-separated field names searched by the filter. If empty, the filter box is hidden and
    ''' no condition is ever built.
    ''' </summary>
    Public z_CamposFiltro As String
    'Seleccion
    Public z_Seleccion As String
    ''' <summary>
    ''' Filled by Aceptar from the selected rows, alongside the text form in z_Seleccion.
    ''' </summary>
    Public z_DtSeleccion As DataTable
    Public z_Multiseleccion As Boolean
    ''' <summary>
    ''' When empty or zero, Aceptar replaces these with tab, line feed and one field.
    ''' </summary>
    Public z_SeparadorCampos As String
    Public z_SeparadorFilas As String
    Public z_SelNumeroCampos As Integer
    'Opcional
    Public z_X As Integer
    ''' <summary>
    ''' If either z_X or z_Y is non-zero, Load places the form there; (0,0) means restore the saved
    ''' position instead.
    ''' </summary>
    Public z_Y As Integer
    'los datos a mostrar
    Public z_DT As DataTable

    ''' <summary>Selección sobre una tabla en memoria (__DB.__WPantalla_Seleccion)</summary>
    Public Sub New(ByVal DT As DataTable, ByVal Titulo As String, ByVal CamposFiltro As String, ByVal FiltroInicial As String, ByVal MultiSeleccion As Boolean, ByVal NumeroCampos As Integer, ByVal SeparadorCampos As String, ByVal SeparadorFilas As String, ByVal Posicion_X As Integer, ByVal Posicion_Y As Integer, ByVal NumeroMaximoFilas As Integer, ByVal OcultarBotonPropiedades As Boolean)
        InitializeComponent()
        ' Table mode. z_DB stays Nothing, so RellenaLV filters this table through a DataView
        ' instead of querying.
        z_DT = DT
        PonerOpciones(Titulo, CamposFiltro, FiltroInicial, MultiSeleccion, NumeroCampos, SeparadorCampos, SeparadorFilas, Posicion_X, Posicion_Y, NumeroMaximoFilas, OcultarBotonPropiedades)
    End Sub

    ''' <summary>Selección sobre una instrucción SQL completa (__DB.WPantalla_Seleccion)</summary>
    Public Sub New(ByVal DB As __DB, ByVal InstruccionSql As String, ByVal Titulo As String, ByVal CamposFiltro As String, ByVal FiltroInicial As String, ByVal MultiSeleccion As Boolean, ByVal NumeroCampos As Integer, ByVal SeparadorCampos As String, ByVal SeparadorFilas As String, ByVal Posicion_X As Integer, ByVal Posicion_Y As Integer, ByVal NumeroMaximoFilas As Integer, ByVal OcultarBotonPropiedades As Boolean)
        InitializeComponent()
        ' Full-statement mode. Load may split z_Sql into parts when filter fields are given.
        z_DB = DB
        z_Sql = InstruccionSql
        PonerOpciones(Titulo, CamposFiltro, FiltroInicial, MultiSeleccion, NumeroCampos, SeparadorCampos, SeparadorFilas, Posicion_X, Posicion_Y, NumeroMaximoFilas, OcultarBotonPropiedades)
    End Sub

    ''' <summary>Selección sobre una instrucción SQL dada por partes (__DB.WPantalla_Seleccion)</summary>
    Public Sub New(ByVal DB As __DB, ByVal Campos As String, ByVal Tablas As String, ByVal Condicion As String, ByVal Agrupacion As String, ByVal Orden As String, ByVal CamposFiltro As String, ByVal FiltroInicial As String, ByVal Titulo As String, ByVal MultiSeleccion As Boolean, ByVal NumeroCampos As Integer, ByVal SeparadorCampos As String, ByVal SeparadorFilas As String, ByVal Posicion_X As Integer, ByVal Posicion_Y As Integer, ByVal NumeroMaximoFilas As Integer, ByVal OcultarBotonPropiedades As Boolean)
        InitializeComponent()
        ' Parts mode. RellenaLV uses these directly as long as Campos and Tablas are both
        ' non-empty.
        z_DB = DB
        z_SqlCampos = Campos
        z_SqlTablas = Tablas
        z_SqlCondicion = Condicion
        z_SqlAgrupacion = Agrupacion
        z_SqlOrden = Orden
        PonerOpciones(Titulo, CamposFiltro, FiltroInicial, MultiSeleccion, NumeroCampos, SeparadorCampos, SeparadorFilas, Posicion_X, Posicion_Y, NumeroMaximoFilas, OcultarBotonPropiedades)
    End Sub

    ''' <summary>
    ''' Only stores the options. Nothing here touches controls; Load and the other handlers read
    ''' these fields later.
    ''' </summary>
    Private Sub PonerOpciones(ByVal Titulo As String, ByVal CamposFiltro As String, ByVal FiltroInicial As String, ByVal MultiSeleccion As Boolean, ByVal NumeroCampos As Integer, ByVal SeparadorCampos As String, ByVal SeparadorFilas As String, ByVal Posicion_X As Integer, ByVal Posicion_Y As Integer, ByVal NumeroMaximoFilas As Integer, ByVal OcultarBotonPropiedades As Boolean)
        z_Titulo = Titulo
        z_CamposFiltro = CamposFiltro
        z_Filtro = FiltroInicial
        z_Multiseleccion = MultiSeleccion
        z_SelNumeroCampos = NumeroCampos
        z_SeparadorCampos = SeparadorCampos
        z_SeparadorFilas = SeparadorFilas
        z_X = Posicion_X
        z_Y = Posicion_Y
        z_NumeroMaximoFilas = NumeroMaximoFilas
        z_OcultarBotonPropiedades = OcultarBotonPropiedades
    End Sub


    ''' <summary>
    ''' Stays False until the first activation, so initial focus goes to the filter box only once.
    ''' </summary>
    Dim _Activado As Boolean

    ''' <summary>
    ''' Runs on every activation. It restores a minimized form, pulls it back to non-negative
    ''' coordinates, enforces a minimum of 300 by 200 and silently ignores errors.
    ''' </summary>
    Private Sub FLvSeleccionar_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
            If Left < 0 Then Left = 0
            If Top < 0 Then Top = 0
            If Width < 300 Then Width = 300
            If Height < 200 Then Height = 200

            ' Reapplied on each activation, as the Finally of RellenaLV and the properties button
            ' also do, so the list always follows z_Multiseleccion.
            LV.MultiSelect = z_Multiseleccion

            If Me._Activado = False Then
                Me._Activado = True
                ' Selecting the text of the filter box lets the user's first keystroke replace the
                ' initial filter.
                If TST_Filtro.Visible Then
                    TST_Filtro.Focus()
                    TST_Filtro.SelectAll()
                Else
                    LV.Focus()
                End If
            Else
                LV.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Saves the position under the title with spaces turned into underscores, the same key Load
    ''' uses to restore it. An empty title saves under an empty name.
    ''' </summary>
    Private Sub FLvSeleccionar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            Dim Nombre As String = ""
            If z_Titulo <> "" Then
                Nombre = z_Titulo.Replace(" ", "_")
            End If
            MITEVEX.Form.Posicion.Guardar(Me, Nombre)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Escape cancels and F3 accepts from anywhere. Enter accepts only while the list has focus,
    ''' because Enter in the filter box refreshes instead. F5 refills the list.
    ''' </summary>
    Private Sub FLvSeleccionar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Cancelar()
                Case Keys.Enter
                    If LV.Focused Then Aceptar()
                Case Keys.F3
                    Aceptar()
                Case Keys.F5
                    RellenaLV()
                Case Keys.Up
                    If TST_Filtro.Visible And TST_Filtro.Enabled Then
                        If LV.Focused Then
                            If LV.SelectedItems.Count > 0 Then
                                ' Up on the first item moves focus back to the filter box,
                                ' provided the box is visible and enabled.
                                If LV.Items(0) Is LV.SelectedItems(0) Then      'Estamos situados arriba del todo
                                    TST_Filtro.Focus()
                                End If
                            End If
                        End If
                    End If
            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub FLvSeleccionar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Kept hidden while the location is set, and shown again just before filling.
            Me.Visible = False
            If z_X <> 0 Or z_Y <> 0 Then
                Me.Location = New Point(z_X, z_Y)
            Else
                Try
                    Dim Nombre As String = ""
                    If z_Titulo <> "" Then
                        Nombre = z_Titulo.Replace(" ", "_")
                    End If
                    ' Restore failures are ignored, so the form keeps its designer position.
                    MITEVEX.Form.Posicion.Recuperar(Me, Nombre)
                Catch ex As Exception

                End Try
            End If
            If z_OcultarBotonPropiedades Then PropiedadesButton.Visible = False
            If z_Titulo <> "" Then
                Me.Text = z_Titulo
            End If
            ' Without filter fields, hiding the box also means DimeCondicionFiltro always returns
            ' an empty condition.
            If z_CamposFiltro = "" Then
                TSL_Filtro.Visible = False
                TST_Filtro.Visible = False
            Else
                If z_Filtro <> "" Then TST_Filtro.Text = z_Filtro

                ' Only done when a filter is configured and no parts were given. If z_SqlCampos
                ' and z_SqlTablas still end up empty, RellenaLV runs z_Sql unchanged and the typed
                ' filter has no effect.
                If z_SqlCampos = "" And z_Sql <> "" Then
                    __DB.__SQL.__SELECT_Descomponer(z_Sql, z_SqlCampos, z_SqlTablas, z_SqlCondicion, z_SqlAgrupacion, z_SqlOrden)
                End If
            End If

            ' In table mode there is no SQL to show, so the properties button is hidden.
            If z_DT IsNot Nothing Then PropiedadesButton.Visible = False
            Me.Visible = True
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Returns False when no SQL is defined or on error, otherwise True. Both the no-source and
    ''' filled paths end by reading the saved layout and focusing the list.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            Dim Condicion As String
            Dim Sql As String
            Dim List As String
            Dim DefaultView As DataView

            Try

                ' With neither a database nor a table, accepting and the properties button are
                ' disabled, and the status text says there is no connection.
                If z_DB Is Nothing And z_DT Is Nothing Then
                    If EVROLIN.Sistema.Idioma.EsIdioma("en") Then
                        TSL_Info.Text = "Database conection closed"
                    Else
                        TSL_Info.Text = "Sin conexión a la base de datos"
                    End If

                    AceptarButton.Enabled = False
                    PropiedadesButton.Enabled = False
                Else

                    ' Computed once and used either as part of the SQL WHERE or as the DataView
                    ' RowFilter, depending on the mode.
                    Condicion = DimeCondicionFiltro()

                    If z_DT Is Nothing Then

                        If z_SqlCampos <> "" And z_SqlTablas <> "" Then
                            'SQL creado por componentes, debido a que se pueden haber redefinido campos, tablas, etc
                            Sql = "SELECT " & z_SqlCampos
                            Sql &= " FROM " & z_SqlTablas
                            'Usamos la condición inicial y le añadimos la condición del filtro
                            List = z_SqlCondicion
                            ' Example: condition "Activo=1", filter fields "Codigo,Nombre" and
                            ' text "ab" give WHERE Activo=1 AND (Codigo LIKE '%ab%' OR Nombre LIKE
                            ' '%ab%'). The parentheses keep the ORs from escaping the AND.
                            If Condicion <> "" Then
                                If List <> "" Then List &= " AND "
                                List &= "(" & Condicion & ")"
                            End If
                            If List <> "" Then Sql = Sql & " WHERE " & List
                            'Añadimos agrupación y orden
                            If z_SqlAgrupacion <> "" Then Sql = Sql & " GROUP BY " & z_SqlAgrupacion
                            If z_SqlOrden <> "" Then Sql = Sql & " ORDER BY " & z_SqlOrden
                        Else
                            'Sql genérico definido por quien usa el objeto
                            If z_Sql <> "" Then
                                ' The filter condition is not applied in this branch.
                                Sql = z_Sql
                            Else
                                If EVROLIN.Sistema.Idioma.EsIdioma("en") Then
                                    MsgBox("SQL instruction not defined")
                                Else
                                    MsgBox("No se ha definido la instrucción SQL")
                                End If
                                ' Leaves the list untouched; the outer Finally still resets
                                ' MultiSelect.
                                Return False
                            End If
                        End If

                        'Creamos el List view usando como origen el DEFAULT VIEW del SQL
                        LV.Name = "Seleccion"

                        z_DB.LV_Rellenar(LV, Sql, , , , z_NumeroMaximoFilas)
                    Else

                        LV.Name = "Seleccion_" & z_DT.TableName

                        ' A new view on each fill starts without the previous RowFilter and leaves
                        ' z_DT itself unfiltered.
                        DefaultView = New DataView(z_DT)
                        If Condicion <> "" Then
                            DefaultView.RowFilter = Condicion
                        End If
                        Form.Control.LV.RellenaLV(LV, DefaultView, , , z_NumeroMaximoFilas)

                    End If

                    ' Example: a limit of 500 with 500 items shows "500 rows (maximum)", while 499
                    ' items show "499 rows".
                    If z_NumeroMaximoFilas > 0 AndAlso z_NumeroMaximoFilas = LV.Items.Count Then
                        If EVROLIN.Sistema.Idioma.EsIdioma("en") Then
                            TSL_Info.Text = LV.Items.Count & " rows (maximum)"
                        Else
                            TSL_Info.Text = LV.Items.Count & " registros (máximo)"
                        End If
                    Else
                        If EVROLIN.Sistema.Idioma.EsIdioma("en") Then
                            TSL_Info.Text = LV.Items.Count & " rows"
                        Else
                            TSL_Info.Text = LV.Items.Count & " registros"
                        End If
                    End If

                    ' Widens columns 1 to 3 only; column 0 is skipped. A column titled NOMBRE or
                    ' DESCRIPCION is doubled and ends the scan. Any other column is doubled if
                    ' items 1 to 10 hold text longer than 15 characters.
                    If LV.Items.Count > 0 Then
                        Dim N, Ns As Integer
                        For N = 1 To Math.Min(LV.Columns.Count - 1, 3)

                            Select Case LV.Columns(N).Text.ToUpper
                                Case "NOMBRE", "DESCRIPCION", "DESCRIPCIÓN"
                                    Dim CO As ColumnHeader = LV.Columns(N)

                                    CO.Width = CO.Width * 2
                                    ' This Exit For leaves the column loop, so no later column is
                                    ' widened.
                                    Exit For

                                Case Else
                                    ' Item 0 is not sampled. Example: with 2 items only item 1 is
                                    ' checked, and with 1 item none are.
                                    For Ns = 1 To Math.Min(10, LV.Items.Count - 1)
                                        Try
                                            If LV.Items(Ns).SubItems(N).Text.Length > 15 Then

                                                Dim CO As ColumnHeader = LV.Columns(N)

                                                CO.Width = CO.Width * 2
                                                ' Leaves only the item loop, so several columns can
                                                ' each be doubled once.
                                                Exit For
                                            End If
                                        Catch ex1 As Exception

                                        End Try
                                    Next Ns
                            End Select
                        Next N

                        ' Preselecting the first item lets Enter or F3 accept at once.
                        LV.Items(0).Selected = True
                    End If
                End If
                Try

                    ' Layout and focus failures are ignored so a filled list still returns True.
                    Form.Control.LV.LayoutLeer(LV)
                    LV.Focus()
                    LV.Select()
                Catch ex1 As Exception

                End Try
                Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        Finally
            ' Runs on every exit, including the early Return False and errors.
            LV.MultiSelect = z_Multiseleccion
        End Try
    End Function
    ''' <summary>
    ''' Builds one LIKE test per filter field, joined with OR. The fields are split on commas
    ''' without trimming, so names are used as written. It returns an empty string when there are no
    ''' fields, when the text is empty or on error.
    ''' </summary>
    Private Function DimeCondicionFiltro() As String
        Try
            Dim F As String
            Dim Fs As String()
            Dim N As Integer

            F = ""
            If z_CamposFiltro <> "" And TST_Filtro.Text <> "" Then

                Fs = z_CamposFiltro.Split(","c)

                For N = 0 To Fs.GetUpperBound(0)

                    If F <> "" Then F &= " OR "
                    ' The typed text is wrapped in % on both sides and quoted by
                    ' SQL_EntreComillas, so it matches anywhere in the field.
                    F &= Fs(N) & " LIKE " & SQL_EntreComillas("%" & TST_Filtro.Text & "%")

                Next N
            End If
            Return F

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    Private Function Aceptar() As Boolean
        Try

            ' Defaults are written back into the fields, so later calls and the caller see tab,
            ' line feed and one field.
            If z_SeparadorCampos = "" Then z_SeparadorCampos = vbTab
            If z_SeparadorFilas = "" Then z_SeparadorFilas = vbLf
            If z_SelNumeroCampos = 0 Then z_SelNumeroCampos = 1

            ' Text form of the selection, using the separators and the number of fields per row.
            Me.z_Seleccion = MITEVEX.Form.Control.LV.Seleccion(LV, z_SeparadorCampos, z_SeparadorFilas, z_SelNumeroCampos, True)
            Me.z_DtSeleccion = MITEVEX.Form.Control.LV.Seleccion(LV, False)

            ' With nothing selected the dialog stays open and the method still returns True.
            ' Setting DialogResult closes a dialog shown with ShowDialog.
            If z_Seleccion <> "" Then
                ' Layout is saved only on a real acceptance.
                Form.Control.LV.LayoutGuardar(LV)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            End If

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Leaves z_Seleccion as it was, so the caller must check DialogResult rather than the
    ''' selection fields.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub CancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarButton.Click
        Cancelar()
    End Sub
    Private Sub AceptarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AceptarButton.Click
        Aceptar()
    End Sub
    ''' <summary>
    ''' Shows the query settings, the filter fields and the multiselection state in a message box.
    ''' Both language branches build the same content.
    ''' </summary>
    Private Sub PropiedadesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropiedadesButton.Click
        Dim Motivo As String

        If EVROLIN.Sistema.Idioma.EsIdioma("en") Then
            Motivo = "Maximum n# of rows: " & Me.z_NumeroMaximoFilas
            If z_SqlCampos <> "" Then
                Motivo &= vbNewLine & "Columns:     " & z_SqlCampos
                Motivo &= vbNewLine & "Tables:     " & z_SqlTablas
                Motivo &= vbNewLine & "Condition:  " & z_SqlCondicion
                Motivo &= vbNewLine & "Group by: " & z_SqlAgrupacion
                Motivo &= vbNewLine & "Order by:      " & z_SqlOrden
            End If
            If z_Sql <> "" Then
                Motivo &= vbNewLine & "SQL:        " & z_Sql
            End If
            Motivo &= vbNewLine & "Filter columns: " & z_CamposFiltro

            ' Shows the intended and the current MultiSelect side by side before resetting the
            ' list to z_Multiseleccion.
            Motivo &= vbNewLine & "Multiselection=" & Me.z_Multiseleccion.ToString & "-" & LV.MultiSelect.ToString

            Me.LV.MultiSelect = z_Multiseleccion        'Reajustamos. Este dato cambiar desde um menú de opciones

        Else
            Motivo = "Nº máximo de filas: " & Me.z_NumeroMaximoFilas
            If z_SqlCampos <> "" Then
                Motivo &= vbNewLine & "Campos:     " & z_SqlCampos
                Motivo &= vbNewLine & "Tablas:     " & z_SqlTablas
                Motivo &= vbNewLine & "Condición:  " & z_SqlCondicion
                Motivo &= vbNewLine & "Agrupación: " & z_SqlAgrupacion
                Motivo &= vbNewLine & "Orden:      " & z_SqlOrden
            End If
            If z_Sql <> "" Then
                Motivo &= vbNewLine & "SQL:        " & z_Sql
            End If
            Motivo &= vbNewLine & "Campos filtro: " & z_CamposFiltro

            Motivo &= vbNewLine & "Multiselección=" & Me.z_Multiseleccion.ToString & "-" & LV.MultiSelect.ToString

            Me.LV.MultiSelect = z_Multiseleccion        'Reajustamos. Este dato cambiar desde um menú de opciones

        End If

        MsgBox(Motivo)

    End Sub
    Private Sub TSB_Lista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Lista.Click
        RellenaLV()
    End Sub
    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Copiar.Click
        ' Copies the list contents through the shared list helper.
        MITEVEX.Form.Control.LV.Copiar(LV)
    End Sub

    ''' <summary>
    ''' Enter and Down both refill the list. Since RellenaLV focuses the list, Down also moves the
    ''' user from the box into the results.
    ''' </summary>
    Private Sub TST_Filtro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TST_Filtro.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    RellenaLV()
                    ' Marking the key handled stops Enter from going any further once the refill
                    ' is done.
                    e.Handled = True
                Case Keys.Down
                    RellenaLV()
                    e.Handled = True
            End Select

        Catch ex As Exception

        End Try
    End Sub
    Private Sub TSB_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Imprimir.Click
        ' The title is passed along for the printout.
        Form.Control.LV.Imprimir(LV, Me.z_Titulo)
    End Sub

    ''' <summary>
    ''' Sort state kept between column clicks. It starts at column 0 with no direction.
    ''' </summary>
    Dim CampoOrdenado As Integer
    Dim TipoOrden As String

    ''' <summary>
    ''' Example: the first click on column 2 sorts with no direction, the second with "D" and the
    ''' third with "A". Because CampoOrdenado starts at 0, the first click on column 0 already
    ''' counts as a repeat and sorts "D".
    ''' </summary>
    Private Sub LV_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV.ColumnClick
        Try
            Dim Columna As Integer = e.Column

            'Determinamos el tipo de orden
            If CampoOrdenado = Columna Then
                If TipoOrden = "" Or TipoOrden = "A" Then
                    TipoOrden = "D"
                Else
                    TipoOrden = "A"
                End If
            Else
                TipoOrden = ""
            End If

            Form.Control.LV.Ordenar(LV, Columna, , TipoOrden)
            ' Remembered after sorting so the next click on the same column toggles the direction.
            CampoOrdenado = Columna

        Catch ex As Exception

        End Try
    End Sub


End Class
