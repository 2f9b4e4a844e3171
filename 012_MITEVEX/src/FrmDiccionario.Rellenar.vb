' Loads the data dictionary held in _diccionario into the form's controls and writes the user's
' edits back into it. Load fills the type combos and, if a dictionary is present, calls Rellenar.
' Rellenar copies the header and builds the filtered table and view lists. The detail panels are
' filled from the selected entry: RellenarTabla for the table list, and RellenarVista, which runs
' when the view list selection changes. While code fills controls, the flags _Rellenando,
' _RellenandoTabla and _RellenandoVista are raised so the TextChanged handlers, which copy every
' box back into the dictionary, ignore those changes. TSB_Guardar.Enabled acts as the
' unsaved-changes marker: the change handlers set it, Guardar clears it, and Cerrar reads it
' before Vaciar empties the form.
Imports SW.Util

Imports SL.DB
Imports SL.Datos
Imports SLG

Imports TelreVia



Partial Public Class FrmDiccionario
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Formulario"

    ''' <summary>
    ''' Cerrar decides whether the close may go ahead. It returns False when the user cancels, a
    ''' save fails or emptying throws, and that False cancels the close. Closing only continues once
    ''' the form has been emptied.
    ''' </summary>
    Private Sub FrmDiccionario_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not Cerrar() Then
                e.Cancel = True

                Exit Sub
            End If
            ' The layout is stored only when the fields grid has more than four columns. That is
            ' the same threshold RellenarTabla uses before it configures the grid and reads the
            ' layout back.
            If StrGrCampos.StrGr.Columns.Count > 4 Then StrGrCampos.StrGr.GuardarLayout("")

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FrmDiccionario_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The combos must get their items here, before Rellenar runs, because Rellenar and the detail
    ''' fillers set SelectedIndex values that must already exist in the lists.
    ''' </summary>
    Private Sub FrmDiccionario_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            LInfo.Text = ""
            TSL_Info.Text = "CONTOSO"
            TSL_Fecha.Text = "       " + Format(Now, "dd/MM/yyyy")

            'Tipos
            CoTipoDiccionario.Items.Add("Principal")
            ' The item order is a contract: index 0 means Principal and 1 means Complemento, both
            ' in Rellenar and in Cabecera_TextChanged.
            CoTipoDiccionario.Items.Add("Complemento")
            ' Index 0 General, 1 Maestro, 2 Replica. RellenarTabla and Tabla_TextChanged map the
            ' table type to and from these positions.
            CoTablaTipo.Items.Add("General")
            CoTablaTipo.Items.Add("Maestro")
            CoTablaTipo.Items.Add("Replica")
            ' Same positional mapping for views, used by RellenarVista and Vista_TextChanged.
            CoVistaTipo.Items.Add("General")
            CoVistaTipo.Items.Add("Maestro")
            CoVistaTipo.Items.Add("Replica")

            ' Comprobar stays off until Rellenar has a dictionary loaded and finds a connection.
            TSB_Comprobar.Enabled = False
            ' Importing needs a database connection, so the button follows whether _db was
            ' supplied.
            If _db Is Nothing Then
                TSL_Conexion.Text = "Sin conexión"
                TSB_Importar.Enabled = False
            Else
                TSL_Conexion.Text = "Conectado: " & _db.Info.Database
                TSB_Importar.Enabled = True
            End If

            ' With no dictionary the tabs stay hidden, and nothing is filled or editable.
            If _diccionario Is Nothing Then
                TabC.Visible = False

            Else
                Rellenar()
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the form may be emptied and closed. The user is asked only when a
    ''' dictionary is loaded, ComplementosImportados is False and TSB_Guardar is enabled. When
    ''' ComplementosImportados is True, Vaciar runs without any prompt. Yes saves, and a failed save
    ''' blocks closing. No discards the edits. Cancel blocks closing. Any exception is shown and
    ''' also blocks closing.
    ''' </summary>
    Private Function Cerrar() As Boolean
        Try
            If Not _diccionario Is Nothing Then
                If Not _diccionario.ComplementosImportados Then
                    If TSB_Guardar.Enabled Then
                        Select Case MsgBox("¿Desea guardar los cambios?", vbYesNoCancel)
                            Case vbYes
                                If Not Guardar() Then Return False

                            Case vbNo

                            Case vbCancel
                                Return False

                        End Select
                    End If
                End If
            End If
            ' Reached on No, after a successful save, or when there was nothing to ask. A failure
            ' inside Vaciar still keeps the form open.
            Return Vaciar()
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Called only from Cerrar, inside its check that _diccionario exists. Clearing the save button
    ''' resets the unsaved marker, so a later Cerrar will not ask again. There is no Try here, so an
    ''' exception from Grabar reaches Cerrar's handler and becomes a False result.
    ''' </summary>
    Private Function Guardar() As Boolean

        If _diccionario.Grabar("", True) Then
            TSB_Guardar.Enabled = False
            Return True
        Else
            Return False
        End If
    End Function

    Private Function Vaciar() As Boolean
        Try
            ' The flag is raised and the dictionary dropped before any box is cleared. Because of
            ' that, the TextChanged events raised by clearing do not write empty values into the
            ' dictionary.
            _Rellenando = True
            _diccionario = Nothing

            ' The layout is saved while the grid still holds its columns, before VaciarTabla
            ' unbinds it.
            If StrGrCampos.StrGr.Columns.Count > 4 Then StrGrCampos.StrGr.GuardarLayout("")

            TCodigo.Text = ""
            TPrograma.Text = ""
            TVersionMajor.Text = ""
            TVersionMinor.Text = ""
            TVersionBuild.Text = ""
            TVersionRevision.Text = ""

            TObservacion.Text = ""
            TEmpresa.Text = ""

            LArchivo.Text = ""
            LFechaModificacion.Text = ""

            ListaTablas.Items.Clear()
            ' VaciarTabla and VaciarVista also reset _Tabla and _Vista. The detail change handlers
            ' then find no object and stop writing into the dropped dictionary.
            VaciarTabla()

            ListaVistas.Items.Clear()
            VaciarVista()

            ' With nothing loaded there is nothing to check or save, so both buttons start off for
            ' the next dictionary.
            TSB_Comprobar.Enabled = False
            TSB_Guardar.Enabled = False
            TabC.Visible = False

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        Finally
            ' Finally lowers the flag even when clearing throws, so header edits are not ignored
            ' afterwards.
            _Rellenando = False
        End Try
    End Function

    Private Sub TSB_Salir_Click(sender As System.Object, e As System.EventArgs) Handles SalirMenuItem.Click, TSB_Salir.Click
        ' Cerrar empties _diccionario, so the FormClosing raised by Me.Close calls Cerrar
        ' again without asking a second time.
        If Cerrar() Then Me.Close()
    End Sub

    ''' <summary>
    ''' _Rellenando is held for the whole fill, so Cabecera_TextChanged ignores the box changes and
    ''' loading never enables Save. A System.Version with no build or revision reports -1, so
    ''' version 1.2 shows as 1, 2, -1, -1. Cabecera_TextChanged turns those boxes back into
    ''' Version(1, 2).
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            _Rellenando = True

            TCodigo.Text = _diccionario.Codigo
            TPrograma.Text = _diccionario.Programa
            ' When Version is Nothing the four boxes keep their earlier text. Vaciar empties them
            ' between dictionaries.
            If Not _diccionario.Version Is Nothing Then
                TVersionMajor.Text = _diccionario.Version.Major.ToString
                TVersionMinor.Text = _diccionario.Version.Minor.ToString
                TVersionBuild.Text = _diccionario.Version.Build.ToString
                TVersionRevision.Text = _diccionario.Version.Revision.ToString
            End If

            ' Any other Tipo value leaves the combo on its previous index.
            Select Case _diccionario.Tipo
                Case EVROLIN.__Diccionario.TiposDiccionario.Principal
                    CoTipoDiccionario.SelectedIndex = 0

                Case EVROLIN.__Diccionario.TiposDiccionario.Complemento
                    CoTipoDiccionario.SelectedIndex = 1

            End Select

            TEmpresa.Text = _diccionario.Empresa
            TObservacion.Text = _diccionario.Observacion

            ' A value that IsDate does not accept leaves the label blank instead of formatting it.
            If IsDate(_diccionario.FechaModificacion) Then
                LFechaModificacion.Text = Format(_diccionario.FechaModificacion, "dd/MM/yyyy HH:mm")
            Else
                LFechaModificacion.Text = ""
            End If
            LArchivo.Text = _diccionario.Archivo

            ' Both lists are rebuilt through the same methods the filters use, so the filter boxes
            ' apply from the first fill.
            RellenarTablas()
            RellenarVistas()

            ' Checking needs a live connection, so the button follows _db.
            If _db Is Nothing Then
                TSB_Comprobar.Enabled = False
            Else
                TSB_Comprobar.Enabled = True
            End If
            TabC.Visible = True

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        Finally
            _Rellenando = False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the table list under the filter and keeps the current selection when it survives.
    ''' The selected text is remembered first, the list and detail panel are cleared, and entries
    ''' are re-added as Propietario.Tabla. The entry with the same text is then reselected.
    ''' </summary>
    Private Function RellenarTablas() As Boolean
        Try
            Dim TablaSel As String = ""

            If Not ListaTablas.SelectedItem Is Nothing Then
                TablaSel = ListaTablas.SelectedItem.ToString
            End If

            ' The filter is upper-cased, and only the table name is compared, not the owner. With
            ' filter cli the pattern is *CLI*, so CLIENTES is kept and PEDIDOS is skipped. Like
            ' also treats ?, # and [ typed in the box as pattern characters.
            Dim lf As String = TTablaFiltro.Text.ToUpper
            ListaTablas.Items.Clear()
            VaciarTabla()

            For Each t As EVROLIN.__Diccionario.DiccTabla In _diccionario.Tablas
                If lf <> "" AndAlso Not t.Tabla.ToUpper Like "*" + lf + "*" Then Continue For
                ListaTablas.Items.Add(t.Propietario & "." & t.Tabla)

            Next


            ' If the earlier entry was filtered out, nothing is selected and the detail panel
            ' stays empty after VaciarTabla.
            For i As Integer = 0 To ListaTablas.Items.Count - 1
                If ListaTablas.Items(i).ToString = TablaSel Then
                    ListaTablas.SelectedItem = ListaTablas.Items(i)
                    Exit For
                End If
            Next

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same rebuild as RellenarTablas, but for views. The filter applies to the view name only, and
    ''' the selection is restored by exact text.
    ''' </summary>
    Private Function RellenarVistas() As Boolean
        Try
            Dim VistaSel As String = ""

            If Not ListaVistas.SelectedItem Is Nothing Then
                VistaSel = ListaVistas.SelectedItem.ToString
            End If

            Dim lf As String = TVistaFiltro.Text.ToUpper
            ListaVistas.Items.Clear()
            VaciarVista()

            For Each t As EVROLIN.__Diccionario.DiccVista In _diccionario.Vistas
                If lf <> "" AndAlso Not t.Vista.ToUpper Like "*" + lf + "*" Then Continue For

                ListaVistas.Items.Add(t.Propietario & "." & t.Vista)
            Next

            For i As Integer = 0 To ListaVistas.Items.Count - 1
                If ListaVistas.Items(i).ToString = VistaSel Then
                    ListaVistas.SelectedItem = ListaVistas.Items(i)
                    Exit For
                End If
            Next

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub ListaVistas_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListaVistas.SelectedIndexChanged
        Try
            RellenarVista()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the table panel from the selected Propietario.Tabla entry. The text is split at dots
    ''' and element 1 is looked up with DimeTabla, so dbo.Clientes looks up Clientes. If the lookup
    ''' finds nothing, a message is shown and the panel cleared. With no selection the panel is
    ''' simply emptied.
    ''' </summary>
    Private Function RellenarTabla() As Boolean

        Try
            _Campo = Nothing
            _Tabla = Nothing

            If ListaTablas.SelectedIndex >= 0 Then
                Dim s() As String = ListaTablas.SelectedItem.ToString.Split(".")
                Dim Tabla As String = s(1)
                _Tabla = _diccionario.DimeTabla(Tabla)

                If _Tabla Is Nothing Then
                    DarMensaje("No encontrado " & Tabla)
                    VaciarTabla()

                    Return False
                End If

                _RellenandoTabla = True
                ' The save button state is captured and restored at the end. Whatever the fill
                ' triggers, the unsaved marker ends as it was before.
                Dim Guardar = TSB_Guardar.Enabled

                TTablaPropietario.Text = _Tabla.Propietario
                TTabla.Text = _Tabla.Tabla
                TTablaReplica.Text = _Tabla.TablaReplica
                If _Tabla.Version Is Nothing Then
                    TTablaVersion.Text = ""
                Else
                    TTablaVersion.Text = _Tabla.Version.ToString
                End If
                TTablaAlias.Text = _Tabla.AliasTabla
                TTablaDescripcion.Text = _Tabla.Descripcion
                ' IsDate accepts the default date of year 1, so the year test is what treats an
                ' unset date as empty. Tabla_TextChanged stores Nothing for a box that is not a
                ' date, and that comes back here as a blank box.
                If IsDate(_Tabla.FechaObsoleta) AndAlso _Tabla.FechaObsoleta.Year > 10 Then
                    TTablaFechaObsoleta.Text = Format(_Tabla.FechaObsoleta, "dd/MM/yyyy HH:mm")
                Else
                    TTablaFechaObsoleta.Text = ""
                End If

                If IsDate(_Tabla.FechaCreacion) Then
                    LTablaFechaCrea.Text = Format(_Tabla.FechaCreacion, "dd/MM/yyyy HH:mm")
                Else
                    LTablaFechaCrea.Text = ""
                End If

                TTablaObservacion.Text = _Tabla.Observacion

                Select Case _Tabla.Tipo
                    Case EVROLIN.__Diccionario.DiccTabla.TiposTabla.General
                        CoTablaTipo.SelectedIndex = 0

                    Case EVROLIN.__Diccionario.DiccTabla.TiposTabla.Maestro
                        CoTablaTipo.SelectedIndex = 1

                    Case EVROLIN.__Diccionario.DiccTabla.TiposTabla.Replica
                        CoTablaTipo.SelectedIndex = 2

                End Select


                ' The grid is set up only on the first binding that yields columns. Later bindings
                ' keep the user's column order and settings.
                Dim Primero As Boolean = False
                If StrGrCampos.StrGr.Columns.Count = 0 Then Primero = True

                ' Binds the fields of this owner and table, sorted by Propietario, Tabla, Orden
                ' and Campo.
                StrGrCampos.DataGr.DataSource = _diccionario.DvCampos(_Tabla.Propietario, _Tabla.Tabla, "Propietario,Tabla,Orden,Campo", True, "")
                If Primero Then
                    If StrGrCampos.StrGr.Columns.Count > 4 Then
                        StrGrCampos.StrGr.AllowUserToOrderColumns = True
                        StrGrCampos.StrGr.AllowUserToAddRows = False
                        StrGrCampos.StrGr.AllowUserToDeleteRows = True

                        StrGrCampos.StrGr.LeerLayout("")

                        ' Columns(i) indexes the column collection, not the display order. The
                        ' same three columns stay locked and tinted however the user rearranges
                        ' them.
                        For i As Integer = 0 To 2
                            StrGrCampos.StrGr.Columns(i).ReadOnly = True
                            StrGrCampos.StrGr.Columns(i).DefaultCellStyle.BackColor = Color.LightYellow
                        Next

                        StrGrCampos.Visible = True
                    End If
                End If

                ' The panel is enabled only after a table is loaded. VaciarTabla disables it
                ' again, so no edit can happen without a target.
                SplitCTablas.Panel2.Enabled = True
                TSB_Guardar.Enabled = Guardar

                Return True

            Else
                Return VaciarTabla()
            End If

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        Finally
            _RellenandoTabla = False
        End Try

    End Function

    ''' <summary>
    ''' Binds fields from every table, with empty owner and table and the filter Integridad=1, into
    ''' a read-only grid. As with the fields grid, the grid options are set only on the first
    ''' binding, and only if it yields more than four columns. No saved layout is read for this
    ''' grid.
    ''' </summary>
    Private Function RellenaClavesExternas() As Boolean
        Try
            Dim Primero As Boolean = False

            If StrGrClavesExternas.StrGr.Columns.Count = 0 Then Primero = True

            StrGrClavesExternas.DataGr.DataSource = _diccionario.DvCampos("", "", "Propietario,Tabla,Orden,Campo", True, "Integridad=1")
            If Primero Then
                If StrGrClavesExternas.StrGr.Columns.Count > 4 Then
                    StrGrClavesExternas.StrGr.AllowUserToOrderColumns = True
                    StrGrClavesExternas.StrGr.AllowUserToAddRows = False
                    StrGrClavesExternas.StrGr.AllowUserToDeleteRows = False
                    StrGrClavesExternas.Visible = True
                    StrGrClavesExternas.StrGr.ReadOnly = True
                End If
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills the view panel from the selected entry. Unlike RellenarTabla, the whole list text,
    ''' owner included, is passed to DimeVista. A failed lookup shows a message and clears the
    ''' panel, and no selection empties it.
    ''' </summary>
    Private Function RellenarVista() As Boolean
        Try
            If ListaVistas.SelectedIndex >= 0 Then
                Dim Vista As String = ListaVistas.SelectedItem.ToString
                _Vista = _diccionario.DimeVista(Vista)

                If _Vista Is Nothing Then
                    DarMensaje("No encontrado " & Vista)
                    VaciarVista()

                    Return False
                End If

                _RellenandoVista = True
                ' The save button state is restored at the end, as in RellenarTabla, so loading a
                ' view never marks unsaved changes.
                Dim Guardar = TSB_Guardar.Enabled

                TVistaPropietario.Text = _Vista.Propietario
                TVista.Text = _Vista.Vista
                TVistaReplica.Text = _Vista.VistaReplica
                If _Vista.Version Is Nothing Then
                    TVistaVersion.Text = ""
                Else
                    TVistaVersion.Text = _Vista.Version.ToString
                End If
                TVistaAlias.Text = _Vista.AliasVista
                TVistaDescripcion.Text = _Vista.Descripcion
                ' As for tables, a year of 10 or less counts as no date and shows a blank box.
                If IsDate(_Vista.FechaObsoleta) AndAlso _Vista.FechaObsoleta.Year > 10 Then
                    TVistaFechaObsoleta.Text = Format(_Vista.FechaObsoleta, "dd/MM/yyyy HH:mm")
                Else
                    TVistaFechaObsoleta.Text = ""
                End If

                If IsDate(_Vista.FechaCreacion) Then
                    LVistaFechaCrea.Text = Format(_Vista.FechaCreacion, "dd/MM/yyyy HH:mm")
                Else
                    LVistaFechaCrea.Text = ""
                End If

                TVistaInstruccionSql.Text = _Vista.InstruccionSql
                TVistaObservacion.Text = _Vista.Observacion

                Select Case _Vista.Tipo
                    Case EVROLIN.__Diccionario.DiccVista.TiposVista.General
                        CoVistaTipo.SelectedIndex = 0

                    Case EVROLIN.__Diccionario.DiccVista.TiposVista.Maestro
                        CoVistaTipo.SelectedIndex = 1

                    Case EVROLIN.__Diccionario.DiccVista.TiposVista.Replica
                        CoVistaTipo.SelectedIndex = 2

                End Select

                ' The panel is enabled only once a view is loaded, and VaciarVista disables it.
                SplitCVistas.Panel2.Enabled = True
                TSB_Guardar.Enabled = Guardar

                Return True

            Else
                Return VaciarVista()
            End If

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        Finally
            _RellenandoVista = False
        End Try

    End Function

    ''' <summary>
    ''' _Tabla is dropped and the flag raised before the boxes are cleared. Both stop
    ''' Tabla_TextChanged from writing the blanks into a table. _Campo is reset as well.
    ''' </summary>
    Private Function VaciarTabla() As Boolean
        Try
            _RellenandoTabla = True
            _Tabla = Nothing
            _Campo = Nothing

            TTablaPropietario.Text = ""
            TTabla.Text = ""
            TTablaAlias.Text = ""
            TTablaDescripcion.Text = ""
            ' Index -1 shows no type. Tabla_TextChanged then leaves Tipo unchanged for that state.
            CoTablaTipo.SelectedIndex = -1
            TTablaVersion.Text = ""
            TTablaReplica.Text = ""
            TTablaFechaObsoleta.Text = ""
            TTablaObservacion.Text = ""
            LTablaFechaCrea.Text = ""

            StrGrCampos.StrGr.DataSource = Nothing
            StrGrCampos.StrGr.Rows.Clear()


            ' Disabling the panel keeps the user from typing into boxes that have no table behind
            ' them.
            SplitCTablas.Panel2.Enabled = False
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        Finally
            _RellenandoTabla = False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors VaciarTabla for views. The SQL box is cleared too, and the panel is disabled until
    ''' RellenarVista loads another view.
    ''' </summary>
    Private Function VaciarVista() As Boolean
        Try
            _RellenandoVista = True
            _Vista = Nothing

            TVistaPropietario.Text = ""
            TVista.Text = ""
            TVistaAlias.Text = ""
            TVistaDescripcion.Text = ""
            CoVistaTipo.SelectedIndex = -1
            TVistaVersion.Text = ""
            TVistaReplica.Text = ""
            TVistaFechaObsoleta.Text = ""
            TVistaObservacion.Text = ""
            LVistaFechaCrea.Text = ""
            TVistaInstruccionSql.Text = ""

            SplitCVistas.Panel2.Enabled = False

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        Finally
            _RellenandoVista = False
        End Try
    End Function


    ''' <summary>
    ''' Every header box and the type combo share this handler. It runs only when a dictionary is
    ''' loaded and no fill is in progress, and each edit writes all header fields at once.
    ''' Exceptions are swallowed, so a failed edit leaves Save as it was.
    ''' </summary>
    Private Sub Cabecera_TextChanged(sender As Object, e As System.EventArgs) Handles TCodigo.TextChanged, TPrograma.TextChanged, TVersionMajor.TextChanged, TVersionMinor.TextChanged, TVersionBuild.TextChanged, TVersionRevision.TextChanged, TEmpresa.TextChanged, TObservacion.TextChanged, CoTipoDiccionario.SelectedIndexChanged
        Try
            If Not _diccionario Is Nothing Then
                If Not _Rellenando Then
                    With _diccionario
                        .Codigo = TCodigo.Text
                        .Programa = TPrograma.Text

                        ' Any header edit rebuilds the whole header from every box. Boxes 1,
                        ' 2, 0, 0 give version 1.2.0.0. A negative build or revision leaves
                        ' that part out, as shown for versions with fewer parts. A negative
                        ' major or minor makes the Version constructor throw; the handler then
                        ' stops here, so Empresa, Observacion, Tipo and the save button are not
                        ' updated for that edit.
                        Dim vMa As Integer = A_Integer(TVersionMajor.Text)
                        Dim vMi As Integer = A_Integer(TVersionMinor.Text)
                        Dim vBu As Integer = A_Integer(TVersionBuild.Text)
                        Dim vRe As Integer = A_Integer(TVersionRevision.Text)
                        Dim v As Version
                        If vBu < 0 Then
                            v = New Version(vMa, vMi)
                        ElseIf vRe < 0 Then
                            v = New Version(vMa, vMi, vBu)
                        Else
                            v = New Version(vMa, vMi, vBu, vRe)
                        End If
                        .Version = v

                        .Empresa = TEmpresa.Text

                        .Observacion = TObservacion.Text

                        ' With no selection (-1) the Tipo property keeps its value.
                        Select Case CoTipoDiccionario.SelectedIndex
                            Case 0
                                .Tipo = EVROLIN.__Diccionario.TiposDiccionario.Principal

                            Case 1
                                .Tipo = EVROLIN.__Diccionario.TiposDiccionario.Complemento
                        End Select

                        ' Enables Save, which is the marker Cerrar checks before asking to save.
                        TSB_Guardar.Enabled = True

                    End With
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Any change in the table panel copies every box back into _Tabla and marks Save. It does
    ''' nothing without a loaded table or while RellenarTabla or VaciarTabla is filling.
    ''' </summary>
    Private Sub Tabla_TextChanged(sender As System.Object, e As System.EventArgs) Handles TTablaPropietario.TextChanged, TTabla.TextChanged, TTablaAlias.TextChanged, TTablaDescripcion.TextChanged, CoTablaTipo.SelectedIndexChanged, TTablaVersion.TextChanged, TTablaReplica.TextChanged, TTablaFechaObsoleta.TextChanged, TTablaObservacion.TextChanged
        If _Tabla Is Nothing Then Exit Sub
        If _RellenandoTabla Then Exit Sub

        With _Tabla
            .AliasTabla = TTablaAlias.Text
            .Descripcion = TTablaDescripcion.Text
            ' Only text that IsDate accepts is converted, so a half-typed date stores Nothing
            ' until it becomes valid.
            If IsDate(TTablaFechaObsoleta.Text) Then
                .FechaObsoleta = CDate(TTablaFechaObsoleta.Text)
            Else
                .FechaObsoleta = Nothing
            End If
            .Observacion = TTablaObservacion.Text
            Select Case CoTablaTipo.SelectedIndex
                Case 0
                    .Tipo = EVROLIN.__Diccionario.DiccTabla.TiposTabla.General

                Case 1
                    .Tipo = EVROLIN.__Diccionario.DiccTabla.TiposTabla.Maestro

                Case 2
                    .Tipo = EVROLIN.__Diccionario.DiccTabla.TiposTabla.Replica
            End Select
            ' Both sides of Or are always evaluated. A change to either owner or name rewrites the
            ' list entry at the selected position so its text still matches the object. The filter
            ' is not reapplied, so a renamed entry stays listed until RellenarTablas runs again.
            If Not .Propietario = TTablaPropietario.Text Or Not .Tabla = TTabla.Text Then
                .Propietario = TTablaPropietario.Text
                .Tabla = TTabla.Text
                ListaTablas.Items(ListaTablas.SelectedIndex) = _Tabla.Propietario & "." & _Tabla.Tabla
            End If

            ' The version text is converted by EVROLIN.Datos.Version on every edit, including
            ' edits to unrelated boxes.
            .Version = EVROLIN.Datos.Version(TTablaVersion.Text)
            .TablaReplica = TTablaReplica.Text

            TSB_Guardar.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Like Tabla_TextChanged, but for _Vista. It also copies the SQL text, and it is silent while
    ''' RellenarVista or VaciarVista is filling.
    ''' </summary>
    Private Sub Vista_TextChanged(sender As System.Object, e As System.EventArgs) Handles TVistaPropietario.TextChanged, TVista.TextChanged, TVistaAlias.TextChanged, TVistaDescripcion.TextChanged, CoVistaTipo.SelectedIndexChanged, TVistaVersion.TextChanged, TVistaReplica.TextChanged, TVistaFechaObsoleta.TextChanged, TVistaInstruccionSql.TextChanged, TVistaObservacion.TextChanged
        If _Vista Is Nothing Then Exit Sub
        If _RellenandoVista Then Exit Sub

        With _Vista
            .AliasVista = TVistaAlias.Text
            .Descripcion = TVistaDescripcion.Text
            If IsDate(TVistaFechaObsoleta.Text) Then
                .FechaObsoleta = CDate(TVistaFechaObsoleta.Text)
            Else
                .FechaObsoleta = Nothing
            End If
            .VistaReplica = TVistaReplica.Text
            .Version = EVROLIN.Datos.Version(TVistaVersion.Text)
            .InstruccionSql = TVistaInstruccionSql.Text
            .Observacion = TVistaObservacion.Text
            Select Case CoVistaTipo.SelectedIndex
                Case 0
                    .Tipo = EVROLIN.__Diccionario.DiccVista.TiposVista.General

                Case 1
                    .Tipo = EVROLIN.__Diccionario.DiccVista.TiposVista.Maestro

                Case 2
                    .Tipo = EVROLIN.__Diccionario.DiccVista.TiposVista.Replica
            End Select

            ' As for tables, an owner or name change updates the selected list entry in place,
            ' without filtering it again.
            If Not .Propietario = TVistaPropietario.Text Or Not .Vista = TVista.Text Then
                .Propietario = TVistaPropietario.Text
                .Vista = TVista.Text
                ListaVistas.Items(ListaVistas.SelectedIndex) = _Vista.Propietario & "." & _Vista.Vista
            End If

            ' Marks unsaved changes, so closing will offer to save this view edit.
            TSB_Guardar.Enabled = True
        End With

    End Sub

#End Region


End Class
