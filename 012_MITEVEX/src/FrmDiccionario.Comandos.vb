' Handles the toolbar, menu and grid events of the dictionary editor form. New tables, views and
' fields go into the in-memory `_diccionario`, and tables and views are deleted from it. The form
' opens, saves, imports and exports dictionary files, and it loads structures from the SQL
' connection held in `_db`. The handlers share `_diccionario`, `_db`, `_Tabla`, `_Campo` and
' `_RellenandoTabla`: `StrGrCampos_RowEnter` must set `_Campo` before `StrGrCampos_CellEndEdit`
' can write a cell into it, and both grid handlers skip their work while `_RellenandoTabla` is
' set. `TSB_Guardar.Enabled` serves as the unsaved-changes flag: edits turn it on and a successful
' save turns it off.
Imports EVROLIN

Partial Public Class FrmDiccionario
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Asks for a table name, turns it into an owner-qualified name, refuses duplicates, adds the
    ''' new table to the dictionary and then selects it in the refilled list.
    ''' </summary>
    Private Sub TSB_TablaNueva_Click(sender As Object, e As EventArgs) Handles TSB_TablaNueva.Click
        Dim Tabla As String
        Dim NTabla As EVROLIN.__Diccionario.DiccTabla
        Dim ObjetoCompleto As String
        Dim Propietario As String
        Dim I As Integer
        Try
            Tabla = ""
            ' The rest runs only when the prompt returns True, and the typed name is read back
            ' from `Tabla` afterwards.
            If StrInputBox("Indique la denominación de la nueva tabla:", Tabla, False, False, "", False, False, False, False) Then
                ' Spaces become underscores, so "Lineas pedido" is stored as "Lineas_pedido".
                Tabla = Tabla.Replace(" ", "_")

                ' A name with no dot gets the default owner prefix: "Clientes" becomes
                ' "dbo.Clientes", while "ventas.Pedidos" is kept as typed.
                If InStr(Tabla, ".") = 0 Then
                    Tabla = "dbo." & Tabla
                End If
                ' `ObjetoCompleto` keeps the full qualified name for the duplicate message and for
                ' matching the list entry after the refill.
                ObjetoCompleto = Tabla
                Propietario = EVROLIN.Datos.VCad(Tabla, ".")
                ' On a duplicate the handler leaves before anything is created, so the dictionary
                ' is unchanged.
                If _diccionario.Existe(Propietario, Tabla) Then
                    MsgBox("Ya existe el objeto " & ObjetoCompleto)
                    Exit Sub
                End If

                ' The new table records its owner, the qualified name and the current time as its
                ' creation date.
                NTabla = New EVROLIN.__Diccionario.DiccTabla
                NTabla.Propietario = Propietario
                NTabla.Tabla = Tabla
                NTabla.FechaCreacion = Now
                ' The table is only added to the in-memory collection; nothing reaches a file
                ' until `TSB_Guardar_Click` runs.
                _diccionario.Tablas.Add(NTabla)

                ' MARCAMOS LA TABLA EN EL LISTBOX
                RellenarTablas()
                ' The comparison ignores case. If no list entry matches, the loop ends without
                ' changing the selection.
                For I = 0 To ListaTablas.Items.Count - 1
                    If ObjetoCompleto.ToUpper = ListaTablas.Items(I).ToString.ToUpper Then
                        ' Setting `SelectedIndex` raises `ListaTablas_SelectedIndexChanged`, which
                        ' rebuilds the field grid for the new table.
                        ListaTablas.SelectedIndex = I
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as the new-table handler, but works on `_diccionario.Vistas` and
    ''' `ListaVistas`.
    ''' </summary>
    Private Sub TSB_VistaNueva_Click(sender As Object, e As EventArgs) Handles TSB_VistaNueva.Click
        Dim Vista As String
        Dim NVista As EVROLIN.__Diccionario.DiccVista
        Dim ObjetoCompleto As String
        Dim Propietario As String
        Dim I As Integer
        Try
            Vista = ""
            If StrInputBox("Indique la denominación de la nueva vista:", Vista, False, False, "", False, False, False, False) Then
                Vista = Vista.Replace(" ", "_")

                If InStr(Vista, ".") = 0 Then
                    Vista = "dbo." & Vista
                End If
                ObjetoCompleto = Vista
                Propietario = EVROLIN.Datos.VCad(Vista, ".")
                If _diccionario.Existe(Propietario, Vista) Then
                    MsgBox("Ya existe el objeto " & ObjetoCompleto)
                    Exit Sub
                End If

                NVista = New EVROLIN.__Diccionario.DiccVista
                NVista.Propietario = Propietario
                NVista.Vista = Vista
                NVista.FechaCreacion = Now
                _diccionario.Vistas.Add(NVista)

                RellenarVistas()
                For I = 0 To ListaVistas.Items.Count - 1
                    If ObjetoCompleto.ToUpper = ListaVistas.Items(I).ToString.ToUpper Then
                        ListaVistas.SelectedIndex = I
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected table after a Yes/No confirmation. If `DimeTabla` finds no table for
    ''' the list text, the handler does nothing and shows no message.
    ''' </summary>
    Private Sub TSB_TablaBorrar_Click(sender As Object, e As EventArgs) Handles TSB_TablaBorrar.Click
        Dim Tabla As EVROLIN.__Diccionario.DiccTabla
        Dim NTabla As String

        Try
            If ListaTablas.SelectedItem Is Nothing Then
                MITEVEX.Util.DarMensaje("Seleccione la tabla")
                Exit Sub
            End If
            NTabla = ListaTablas.SelectedItem.ToString
            Tabla = _diccionario.DimeTabla(NTabla)
            If Not Tabla Is Nothing Then
                If MsgBox("¿Está seguro de que desea borrar la tabla " & NTabla & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The table is removed from the in-memory collection, and the list is refilled
                    ' so that the name disappears.
                    _diccionario.Tablas.Remove(Tabla)
                    RellenarTablas()
                End If
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_VistaBorrar_Click(sender As Object, e As EventArgs) Handles TSB_VistaBorrar.Click
        Dim Vista As EVROLIN.__Diccionario.DiccVista
        Dim NVista As String

        Try
            If ListaVistas.SelectedItem Is Nothing Then
                MITEVEX.Util.DarMensaje("Seleccione la vista")
                Exit Sub
            End If
            NVista = ListaVistas.SelectedItem.ToString
            Vista = _diccionario.DimeVista(NVista)
            If Not Vista Is Nothing Then
                If MsgBox("¿Está seguro de que desea borrar la vista " & NVista & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _diccionario.Vistas.Remove(Vista)
                    RellenarVistas()
                End If
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The new blank dictionary replaces the current one only when `Cerrar` returns True.
    ''' `Rellenar` then refreshes the form from it.
    ''' </summary>
    Private Sub TSB_NuevoDiccionarioEnBlancoMenuItem_Click(sender As Object, e As EventArgs) Handles TSB_NuevoDiccionarioEnBlancoMenuItem.Click
        Try
            If Cerrar() Then
                _diccionario = New EVROLIN.__Diccionario
                Rellenar()
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the about text one line at a time with `vbNewLine`. The version shown is read from
    ''' the running assembly's information.
    ''' </summary>
    Private Sub TSL_Info_Click(sender As Object, e As EventArgs) Handles TSL_Info.Click
        Dim M As String
        M = "Utilidades Contoso"
        M &= vbNewLine & "D I C C I O N A R I O"
        M &= vbNewLine & "Versión " & My.Application.Info.Version.ToString
        M &= vbNewLine
        M &= vbNewLine & "Definición de estructuras de bases de datos"
        M &= vbNewLine & "Contoso Sistemas"
        M &= vbNewLine & "www.contoso.example"
        M &= vbNewLine & "Contacto: contacto.contoso.example"
        M &= vbNewLine & "(Uso exclusivo para distribuidores certificados)"

        MsgBox(M)
    End Sub

    ''' <summary>
    ''' Both the toolbar button and the File menu item use this handler.
    ''' </summary>
    Private Sub TSB_Guardar_Click(sender As Object, e As EventArgs) Handles ArchivoGuardarMenuItem.Click, TSB_Guardar.Click
        Try
            If _diccionario Is Nothing Then
                MsgBox("Nada que grabar")
            Else
                ' A dictionary with no file path first asks for one through `LArchivo_Click`. If
                ' that dialog is cancelled, `Archivo` stays empty and the next check skips the
                ' save.
                If _diccionario.Archivo = "" Then
                    LArchivo_Click(Nothing, Nothing)
                End If
                If _diccionario.Archivo <> "" Then
                    If _diccionario.Grabar("", True) Then
                        ' Shows the new modification time as day/month/year with a 24-hour clock,
                        ' then turns the save button off because no changes are pending.
                        LFechaModificacion.Text = Format(_diccionario.FechaModificacion, "dd/MM/yyyy HH:mm:ss")
                        TSB_Guardar.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the dictionary's destination file, starting from the path currently shown
    ''' in the label. It is also called directly, with Nothing arguments, from `TSB_Guardar_Click`.
    ''' </summary>
    Private Sub LArchivo_Click(sender As Object, e As EventArgs) Handles LArchivo.Click
        Try
            Dim Archivo As String
            Dim ActualM As String
            ActualM = LArchivo.Text
            Archivo = FormGuardarArchivo("Guardar archivo", ActualM, "Archivo de diccionario|*.XmlDiccionario")
            ' An empty result means the dialog was cancelled, so both the dictionary path and the
            ' label keep their old values.
            If Not Archivo = "" Then
                _diccionario.Archivo = Archivo
                LArchivo.Text = Archivo
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the current dictionary with one loaded from the connected database. It runs only
    ''' when there is a connection and `Cerrar` returns True.
    ''' </summary>
    Private Sub TSB_Importar_Click(sender As Object, e As EventArgs) Handles TSB_Importar.Click
        If _db Is Nothing Then
            MsgBox("No está conectado a un origen de datos")
        Else
            If Cerrar() Then
                _diccionario = New EVROLIN.__Diccionario
                ' The False argument sets this call apart from `TSB_ImportarSobreActual_Click`,
                ' which passes True and loads into the existing dictionary.
                _diccionario.CargarDiccionario(_db, False)
                Rellenar()
                ' The loaded structure exists only in memory, so saving is enabled right away.
                TSB_Guardar.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the field grid for the newly selected table. Any exception here is caught and no
    ''' message is shown.
    ''' </summary>
    Private Sub ListaTablas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListaTablas.SelectedIndexChanged
        Try
            RellenarTabla()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The table list is refilled each time the filter text changes, so it follows every keystroke.
    ''' </summary>
    Private Sub TTablaFiltro_TextChanged(sender As Object, e As EventArgs) Handles TTablaFiltro.TextChanged
        Try
            RellenarTablas()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies an edited grid cell into the matching property of `_Campo`, picked by column index.
    ''' </summary>
    Private Sub StrGrCampos_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGrCampos.CellEndEdit
        Dim Texto As String

        Try
            ' While `RellenarTabla` is filling the grid, the flag is set and edits are not copied
            ' back into the model.
            If _RellenandoTabla Then
                Exit Sub
            End If

            ' `_Campo` is the field that `StrGrCampos_RowEnter` set when the row was entered. It
            ' is Nothing when that lookup found no field.
            If _Campo Is Nothing Then
                MsgBox("No hay campo actual")
            Else
                ' Any finished edit on a valid field turns saving on, even in columns 0 to 2,
                ' which change no property.
                TSB_Guardar.Enabled = True

                Select Case e.ColumnIndex
                    Case 0
                    Case 1
                    Case 2
                    Case 3
                        ' Column 3 holds the field name, with spaces turned into underscores. If
                        ' the table already has a field of that name, the cell goes back to the
                        ' current name and the field is not renamed.
                        Texto = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                        Texto = Texto.Replace(" ", "_")
                        ' For example, renaming "Codigo" to "Fecha alta" checks "Fecha_alta". If
                        ' that name exists, the cell shows "Codigo" again and `_Campo.Campo` stays
                        ' "Codigo".
                        If _diccionario.Existe(_Tabla.Propietario, _Tabla.Tabla, Texto) Then
                            If StrGrCampos.Texto(e.ColumnIndex, e.RowIndex) <> _Campo.Campo Then
                                StrGrCampos.StrGr.Item(e.ColumnIndex, e.RowIndex).Value = _Campo.Campo
                            End If
                        Else
                            _Campo.Campo = Texto
                        End If
                    Case 4
                        _Campo.Titulo = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 5
                        _Campo.Descripcion = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 6
                        ' Numeric and flag columns are read with `ValorI`, while text columns such
                        ' as title, description and type are read with `Texto`.
                        _Campo.Orden = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 7
                        _Campo.Tab = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 8
                        _Campo.Grupo = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 9
                        _Campo.EsClave = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 10
                        _Campo.EsUnico = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 11
                        _Campo.AdmiteNulos = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 12
                        _Campo.EsIdentidad = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 13
                        _Campo.ValorDefecto = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 14
                        _Campo.ValoresPosibles = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 15
                        _Campo.Tipo = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 16
                        _Campo.Longitud = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 17
                        _Campo.Precision = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 18
                        _Campo.Escala = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 19
                        _Campo.MaestroTabla = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 20
                        _Campo.MaestroCampoCodigo = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 21
                        _Campo.MaestroCampoDescripcion = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 22
                        _Campo.MaestroFiltro = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 23
                        _Campo.Integridad = StrGrCampos.StrGr.ValorI(e.ColumnIndex, e.RowIndex)
                    Case 24
                        _Campo.TipoEditor = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 25 'Versión
                        ' The version text is passed through `EVROLIN.Datos.Version` before it is
                        ' stored.
                        _Campo.Version = EVROLIN.Datos.Version(StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex))
                    Case 26 'Observación
                        _Campo.Observacion = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                    Case 27 'Fecha creación
                        If IsDate(StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)) Then
                        End If
                    Case 28
                        ' The date is stored only when `IsDate` accepts the text. Otherwise the
                        ' earlier value of `_Campo.FechaObsoleto` is kept.
                        If IsDate(StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)) Then
                            _Campo.FechaObsoleto = StrGrCampos.StrGr.Texto(e.ColumnIndex, e.RowIndex)
                        End If
                End Select
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub StrGrCampos_CellTextChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGrCampos.CellTextChanged

    End Sub

    ''' <summary>
    ''' Looks up the field named in column 3 of the entered row. The result becomes `_Campo`, the
    ''' target of later cell edits.
    ''' </summary>
    Private Sub StrGrCampos_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGrCampos.RowEnter
        Dim Propietario As String
        Dim Tabla As String
        Dim Campo As String

        Try
            Propietario = _Tabla.Propietario
            Tabla = _Tabla.Tabla
            Campo = StrGrCampos.StrGr.Texto(3, e.RowIndex)
            ' The key is owner plus "." plus table, followed by the field name.
            _Campo = _diccionario.DimeCampo(Propietario & "." & Tabla, Campo)
            ' An unknown field leaves `_Campo` as Nothing, and `StrGrCampos_CellEndEdit` then
            ' answers with "No hay campo actual".
            If _Campo Is Nothing Then
                LCampos.Text = ""
            Else
                LCampos.Text = _Campo.Campo
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub StrGrCampos_Load(sender As Object, e As EventArgs) Handles StrGrCampos.Load

    End Sub

    ''' <summary>
    ''' Keeps asking for new fields until an empty name is given. Each field is added to `_Tabla`,
    ''' and the orders are recalculated and the grid rebuilt once, after the loop.
    ''' </summary>
    Private Sub BCamposMas_Click(sender As Object, e As EventArgs) Handles BCamposMas.Click
        Dim I As Integer
        Dim Campo As String
        Dim NCampo As EVROLIN.__Diccionario.DiccTabla.DiccCampo
        Dim Titulo As String
        Dim Descripcion As String
        Dim Tipo As String
        Dim CLongitud As String
        Dim Algo As Boolean

        Try
            ' The order counter starts at the last grid row index. With five rows, `I` is 4, so
            ' the first new field gets order 5 and the next gets 6.
            I = StrGrCampos.StrGr.Rows.Count - 1
            Algo = False

            While True
                Campo = InputBox("Campo", , "")
                ' `InputBox` returns an empty string on Cancel as well, so both an empty answer
                ' and Cancel end the loop.
                If Campo = "" Then
                    Exit While
                End If
                ' A duplicate name shows a message and asks again without creating anything.
                If _diccionario.Existe(_Tabla.Propietario, _Tabla.Tabla, Campo) Then
                    MsgBox("Ya existe el campo " & Campo)
                    Continue While
                End If

                NCampo = New EVROLIN.__Diccionario.DiccTabla.DiccCampo
                NCampo.Campo = Campo

                Titulo = Campo
                ' The title is offered as the field name, and an empty answer falls back to the
                ' field name.
                Titulo = InputBox("Título:", , Titulo)
                If Titulo = "" Then
                    Titulo = Campo
                End If
                NCampo.Titulo = Titulo

                Descripcion = Titulo
                ' The description is offered as the title, but an empty answer falls back to the
                ' field name, not the title.
                Descripcion = InputBox("Descripción:", , Descripcion)
                If Descripcion = "" Then
                    Descripcion = Campo
                End If
                NCampo.Descripcion = Descripcion

                Tipo = "varchar"
                ' An empty answer, including Cancel, repeats this prompt, so the loop ends only
                ' when some type text has been entered.
                While True
                    Tipo = InputBox("Tipo de campo:", , Tipo)
                    If Not Tipo = "" Then
                        Exit While
                    End If
                End While

                ' New fields allow nulls by default.
                NCampo.AdmiteNulos = True
                NCampo.Tipo = Tipo
                NCampo.FechaCreacion = Now
                I += 1
                NCampo.Orden = I
                TSB_Guardar.Enabled = True

                ' Only the type "varchar", in any letter case, asks for a length. A non-numeric
                ' answer leaves `Longitud` unset.
                Select Case Tipo.ToUpper
                    Case "VARCHAR"
                        CLongitud = InputBox("Longitud de campo:")
                        If IsNumeric(CLongitud) Then
                            NCampo.Longitud = CLongitud
                        End If
                End Select


                ' Each field is added to the model as soon as its prompts are answered, so earlier
                ' fields stay when a later name is cancelled.
                _Tabla.Campos.Add(NCampo)

                Algo = True
            End While
            ' `Algo` makes sure the orders are renumbered and the grid refilled only when at least
            ' one field was added.
            If Algo Then
                _Tabla.RecalcularOrden()
                RellenarTabla()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Confirming removes the field from _Tabla.Campos, renumbers the rest and rebuilds the grid
    ''' from the model. The grid's own delete is then cancelled because the grid has already been
    ''' refilled without that field. Answering No cancels it as well, so the row stays.
    ''' </summary>
    Private Sub StrGrCampos_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles StrGrCampos.UserDeletingRow
        Dim Cad As String

        Try
            If Not _RellenandoTabla Then
                ' The name to delete is read from column 3, the field-name column, of the row
                ' being deleted.
                Cad = StrGrCampos.Texto(3, e.Row.Index)
                If MsgBox("Está seguro de que desea borrar el campo " & Cad & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _Tabla.Campos.Remove(_diccionario.DimeCampo(_Tabla.Propietario & "." & _Tabla.Tabla, Cad))
                    _Tabla.RecalcularOrden()
                    TSB_Guardar.Enabled = True
                    RellenarTabla()
                End If
                e.Cancel = True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' `TSL_Conexion_Click` turns this button off at its start and turns it back on only after
    ''' `Conectar` succeeds.
    ''' </summary>
    Private Sub TSB_Comprobar_Click(sender As Object, e As EventArgs) Handles TSB_Comprobar.Click
        Try
            Dim FLista As FListaMensajes

            FLista = New FListaMensajes
            ' ComprobarEstructura writes its findings into the log (empty, not Nothing, so that it
            ' logs), whose lines go to the list of FListaMensajes, which is then shown modally.
            Dim Log() As String = {}
            _diccionario.ComprobarEstructura(_db, Log)
            If Log IsNot Nothing Then FLista.Lista.Items.AddRange(Log)
            FLista.ShowDialog()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the SQL server dialog and connects. While the dialog is open, checking is off and the
    ''' label shows "...".
    ''' </summary>
    Private Sub TSL_Conexion_Click(sender As Object, e As EventArgs) Handles TSL_Conexion.Click
        Dim ConStr As String

        Try
            TSB_Comprobar.Enabled = False
            TSL_Conexion.Text = "..."
            ConStr = ""
            If _db Is Nothing Then
                ' Without a connection the shared server dialog is used. With one, the dialog is
                ' opened from the existing _db. Both paths build a new __DB only when the
                ' dialog returns True.
                If MITEVEX.__DB.__WPantalla_ServidorSql(ConStr, "") Then
                    _db = New MITEVEX.__DB(MITEVEX.__DB.TiposConexion.SQL, ConStr, "", Nothing, "", "", 45, "")
                End If
            Else
                ' When there is already a connection and the dialog returns False, the existing
                ' `_db` is kept and connected again below.
                If _db.WPantalla_ServidorSql(ConStr, False) Then
                    _db = New MITEVEX.__DB(MITEVEX.__DB.TiposConexion.SQL, ConStr, "", Nothing, "", "", 45, "")
                End If
            End If
            ' A failed `Conectar` sets `_db` to Nothing, so both import handlers then report that
            ' there is no connection.
            If Not _db Is Nothing Then
                If _db.Conectar Then
                    TSL_Conexion.Text = "Conectado: " & _db.Info.Database
                    TSB_Comprobar.Enabled = True
                Else
                    _db = Nothing
                    TSL_Conexion.Text = "Sin conexión"
                End If
            Else
                TSL_Conexion.Text = "Sin conexión"
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads a dictionary file into a new `_diccionario` and refreshes the form. It returns the
    ''' result of `Rellenar`, or False when reading fails or an exception is thrown.
    ''' </summary>
    Private Function Abrir(Archivo As String) As Boolean
        Try
            ' A fresh dictionary is created before reading, so a failed Leer leaves an empty
            ' dictionary in _diccionario, not the earlier one.
            _diccionario = New EVROLIN.__Diccionario
            ' `LInfo` stays visible while the file is read and refreshed, and the `Finally` block
            ' hides it again on every path.
            LInfo.Visible = True
            If _diccionario.Leer(Archivo) Then
                Return Rellenar()
            Else
                Return False
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        Finally
            LInfo.Visible = False
        End Try
    End Function

    ''' <summary>
    ''' The file is chosen before `Cerrar` runs, so cancelling the dialog leaves the current
    ''' dictionary open.
    ''' </summary>
    Private Sub ArchivoAbrirMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoAbrirMenuItem.Click
        Try
            Dim Archivo As String
            Archivo = FormAbrirArchivo("Abrir archivo", "", "Archivo de diccionario|*.XmlDiccionario", False)
            If Not Archivo = "" Then
                If Cerrar() Then
                    Abrir(Archivo)
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ArchivoCerrarMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoCerrarMenuItem.Click
        Try
            Cerrar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Merges another dictionary file into the one that is open. The table and view lists are
    ''' refilled whether or not the import succeeds.
    ''' </summary>
    Private Sub ImportarComplementoMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarComplementoMenuItem.Click
        Dim Archivo As String

        Try
            If _diccionario Is Nothing Then
                MsgBox("Antes debe abrir el diccionario principal")
                Exit Sub
            End If

            Archivo = FormAbrirArchivo("Archivo con el complemento", "", "Diccionario|*.XmlDiccionario", False)
            If Not Archivo = "" Then
                If _diccionario.ImportarComplemento(Archivo, Nothing) Then
                    MITEVEX.Util.DarMensaje("Ok")
                Else
                    MsgBox("Hubo errores importando el complemento")
                End If
                RellenarTablas()
                RellenarVistas()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the current dictionary to a chosen file after asking before overwriting. On success
    ''' it offers to open the exported file in place of the current one.
    ''' </summary>
    Private Sub ExportarDiccionarioMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarDiccionarioMenuItem.Click
        Dim Archivo As String

        Try
            If _diccionario Is Nothing Then
                MsgBox("Antes debe abrir el diccionario principal")
                Exit Sub
            End If

            Archivo = FormGuardarArchivo("Archivo destino", "", "Diccionario|*.XmlDiccionario")
            If Not Archivo = "" Then
                If IO.File.Exists(Archivo) Then
                    If MsgBox("El archivo ya existe. ¿Lo reemplazo?" & vbNewLine & Archivo, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                If _diccionario.ExportarDiccionario(Archivo, True) Then
                    If MsgBox("Archivo de exportación generado:" & vbNewLine & Archivo & vbNewLine & vbNewLine & "¿Desea abrirlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The exported file is opened only when `Vaciar` returns True.
                        If Vaciar() Then
                            Abrir(Archivo)
                        End If
                    End If
                Else
                    MsgBox("Hubo errores exportando el diccionario.")
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The view list is refilled each time the view filter text changes.
    ''' </summary>
    Private Sub TVistaFiltro_TextChanged(sender As Object, e As EventArgs) Handles TVistaFiltro.TextChanged
        Try
            RellenarVistas()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each tab switch calls `RellenaClavesExternas`, whichever tab is selected.
    ''' </summary>
    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            RellenaClavesExternas()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads from the database into the current dictionary with True as the second argument. Unlike
    ''' `TSB_Importar_Click`, it does not call `Cerrar` or create a new dictionary first.
    ''' </summary>
    Private Sub TSB_ImportarSobreActual_Click(sender As Object, e As EventArgs) Handles TSB_ImportarSobreActual.Click
        Try
            If _db Is Nothing Then
                MsgBox("No está conectado a un origen de datos")
            Else
                _diccionario.CargarDiccionario(_db, True)
                Rellenar()
                TSB_Guardar.Enabled = True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
