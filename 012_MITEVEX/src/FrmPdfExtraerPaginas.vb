' Splits PDF files into one output file per page. Each listed source is copied once for every page
' in a chosen range, and all other pages are then deleted from the copy. Folder and file names are
' built from placeholders: page number, date, the source folder, and text read at coordinates on
' that page. The selected list entry is opened through one cached __PdfProcessor, which feeds both
' the preview panel and the live field values; extraction closes and clears that cache when it
' finishes with a file. Named templates are held in memory, loaded into the editors when chosen,
' and written back only through the save button. On OK the number of generated files is left in a
' public field for the caller.
Imports TelreVia
Imports TallaVik

Public Class FrmPdfExtraerPaginas

    ''' <summary>
    ''' Número de documentos generados
    ''' </summary>
    Public z_NumeroDocumentosGenerados As Integer


    ''' <summary>
    ''' In-memory template collection read in Load. New, delete and save all act on it, and it
    ''' reaches disk only through GuardarConfiguracion.
    ''' </summary>
    Private _colPlantillaExtraerPaginas As __ColPlantillaExtraerPaginas

    ''' <summary>
    ''' Cache owned by PdfProcOrigen. It is closed when the selection changes or empties, when the
    ''' form closes, and by ExtraerArchivos after it has used it.
    ''' </summary>
    Private _pdfProcOrigen As __PdfProcessor

    Public Sub New(Optional ByVal archivo As String = "",
                   Optional ByVal coordSeleccionActual As String = "")
        InitializeComponent()

        ' Without initial selection coordinates, the label and editor for the extra preview value
        ' are hidden rather than left empty.
        If String.IsNullOrWhiteSpace(coordSeleccionActual) Then
            LSeleccionActual.Visible = False
            TSeleccionActual.Visible = False
        Else
            TSeleccionActual.Text = coordSeleccionActual
        End If

        If archivo <> "" Then
            ' Adds the initial file without the "files added" message; a missing or blank path is
            ' simply not listed.
            PonArchivos({archivo}, True)
        End If
    End Sub

    ''' <summary>
    ''' A selected entry whose file no longer exists on disk is treated like no selection, which
    ''' makes PdfProcOrigen close its cache.
    ''' </summary>
    Private Function ArchivoOrigenSeleccionado() As String
        If ListaArchivos.SelectedItem Is Nothing Then
            Return ""
        End If
        Dim seleccionado = ListaArchivos.SelectedItem.ToString
        If IO.File.Exists(seleccionado) Then
            Return seleccionado
        End If
        Return ""
    End Function


    ''' <summary>
    ''' IMPORTANTE: PdfProcOrigen().Cerrar() cuando ya no se utilice
    ''' </summary>
    Private Function PdfProcOrigen() As __PdfProcessor
        Try
            ' Keeps at most one open processor, for the selected entry. It reuses the processor
            ' when the path is unchanged, closes and reopens it when the path differs, and closes
            ' and clears it when nothing valid is selected.
            Dim archivo As String = ArchivoOrigenSeleccionado()

            If String.IsNullOrWhiteSpace(archivo) Then

                If _pdfProcOrigen IsNot Nothing Then
                    _pdfProcOrigen.Cerrar()
                    _pdfProcOrigen = Nothing
                End If

            Else
                If _pdfProcOrigen Is Nothing Then
                    _pdfProcOrigen = New __PdfProcessor(archivo)
                Else
                    'Evitar duplicidades en un mismo archivo
                    If _pdfProcOrigen.Archivo = archivo Then
                        'Reutilizar
                    Else
                        'Otro archivo
                        _pdfProcOrigen.Cerrar()
                        _pdfProcOrigen = New __PdfProcessor(archivo)
                    End If
                End If

            End If

            Return _pdfProcOrigen

        Catch ex As Exception
            ' Any open failure leaves the cache empty, so callers see Nothing and treat it as no
            ' document.
            MostrarError(ex, "")
            _pdfProcOrigen = Nothing
            Return Nothing
        End Try
    End Function


    Private Sub FrmPdfExtraerPaginas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            TDesde.Text = ""
            THasta.Text = ""
            ' The combo must be filled before the position is restored, because the restore may
            ' set a saved template name as its value.
            _colPlantillaExtraerPaginas = __ColPlantillaExtraerPaginas.__LeerConfiguracion
            _colPlantillaExtraerPaginas.RellenaCombo(CoConfiguracion)

            Form.Posicion.Recuperar(Me, "", True)

            ' Runs once after the restore so the preview and field values match whatever selection
            ' exists at startup.
            ColocaValores()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FrmPdfExtraerPaginas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' The template, collapse state and splitter position are saved only when a template is
            ' selected; otherwise only the form position is stored.
            If CoConfiguracion.EditValue Is Nothing Then
                Form.Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)
            Else
                Form.Posicion.Guardar(Me, "", True, {CoConfiguracion, SplitC, SplitC}, {"EditValue", "Collapsed", "SplitterPosition"}, {CoConfiguracion.EditValue, CType(SplitC.Collapsed, Boolean), CType(SplitC.SplitterPosition, Integer)})

                ' Detaches the viewer's page event before its controls are removed, so the viewer
                ' no longer calls back into this form.
                EliminarControlesVisorPdf()
            End If

            ' Releases the cached source file.
            If _pdfProcOrigen IsNot Nothing Then
                _pdfProcOrigen.Cerrar()
                _pdfProcOrigen = Nothing
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBI_Extraer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Extraer.ItemClick
        Try
            Dim nArchivosGenerados As Integer = 0
            ' When extraction fails the form stays open, so the user can correct the page range or
            ' the fields.
            If ExtraerArchivos(nArchivosGenerados) Then
                z_NumeroDocumentosGenerados = nArchivosGenerados
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Function ExtraerArchivos(Optional ByRef nArchivosGenerados As Integer = 0) As Boolean
        Try
            nArchivosGenerados = 0

            ' The per-file count is added to the total. The total is published only if every file
            ' succeeds.
            For Each archivo As String In ListaArchivos.Items
                Dim omitirArchivo As Integer
                Dim correcto As Boolean = ExtraerArchivos(archivo, omitirArchivo)
                nArchivosGenerados += omitirArchivo
                ' Files written for earlier sources stay on disk even though the loop stops here.
                If Not correcto Then
                    Return False
                End If
            Next

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Extracts each page from desde to hasta of one source into its own PDF. It returns False only
    ''' when the range is empty; other errors propagate to the caller.
    ''' </summary>
    Private Function ExtraerArchivos(archivo As String, Optional ByRef nArchivosGenerados As Integer = 0) As Boolean
        nArchivosGenerados = 0

        ' Without a folder template, output goes next to each source file.
        ' Paths are written with "\" (MONO_IOMAP on Linux), so the character filter only drops the "/" of the values
        Dim carpeta = TCarpeta.Text.Replace(IO.Path.DirectorySeparatorChar, "\"c)
        ' For example, with an empty folder box and source C:\in\a.pdf, the template becomes
        ' C:\in.
        If String.IsNullOrWhiteSpace(carpeta) Then
            carpeta = "{{CarpetaArchivo}}"
        End If


        Dim nArchivosGenerados2 As Integer = 0

        ' Page limits come from the shared range editors, so the same range applies to every
        ' source file.
        Dim desde = TDesde.Text.A_Integer(False)
        Dim hasta = THasta.Text.A_Integer(False)

        Dim pOri As __PdfProcessor

        ' Reuses the cached processor when this source is the selected one, avoiding a second open
        ' of the same file; otherwise a temporary processor is opened.
        If PdfProcOrigen() IsNot Nothing AndAlso PdfProcOrigen.Archivo = archivo Then
            pOri = PdfProcOrigen()
        Else
            pOri = New __PdfProcessor(archivo)

        End If

        Try
        Dim nPaginas As Integer = pOri.NumeroPaginas

        ' A 0 start means page 1 and a 0 or too-large end means the last page. For example, 0 and
        ' 20 on a 12-page file give pages 1 to 12.
        If desde = 0 Then
            If nPaginas <> 0 Then
                desde = 1
            End If
        End If
        If hasta = 0 OrElse hasta > nPaginas Then
            hasta = nPaginas
        End If

        ' For example, 8 to 5 reaches this message, and nothing is written for this source.
        If desde > hasta Then
            DarMensaje("Indique los números de páginas")
            Return False
        End If

        For i = desde To hasta
            ' Placeholders in the folder are resolved per page, so text read from page i can
            ' choose a different folder for each page.
            Dim sCarpeta As String = ReemplazarCampos(pOri, carpeta, i)

            sCarpeta = sCarpeta.STR_NormalizaNombreCarpeta
            ' Guarantees a separator before the file name is appended.
            If sCarpeta.Substring(sCarpeta.Length - 1) <> "\" Then
                sCarpeta += "\"
            End If

            Dim sArchivo As String = sCarpeta & TNombre.Text


            ' The whole path is resolved again so that placeholders in the name pattern are
            ' replaced too.
            sArchivo = ReemplazarCampos(pOri, sArchivo, i)

            ' Never overwrites: "_1.pdf" is appended until a free name is found. For example,
            ' x.pdf becomes x_1.pdf, then x_1_1.pdf.
            Do While IO.File.Exists(sArchivo)
                sArchivo = sCarpeta & IO.Path.GetFileNameWithoutExtension(sArchivo.Replace("\"c, IO.Path.DirectorySeparatorChar)) & "_1.pdf"
            Loop

            ' Starts from a full copy of the source; the unwanted pages are then removed from the
            ' copy.
            IO.File.Copy(archivo, sArchivo)
            nArchivosGenerados2 += 1

            Dim p = New __PdfProcessor(sArchivo)
            Try

            Dim np = p.NumeroPaginas

            ' Pages after i are deleted from the last one down, so the numbers still to delete do
            ' not shift. With 5 pages and i=3, pages 5 and then 4 are removed.
            For j = np To i + 1 Step -1
                p.EliminarPagina(j)
            Next

            ' Page 1 is then deleted i-1 times. With i=3 it runs twice and leaves only the
            ' original page 3.
            For j = 1 To i - 1
                p.EliminarPagina(1)
            Next

            Finally
            p.Cerrar()
            p = Nothing
            End Try

        Next

        Finally
        ' The cache field is cleared before closing, so PdfProcOrigen reopens the file instead of
        ' returning a closed processor.
        If pOri Is _pdfProcOrigen Then
            _pdfProcOrigen = Nothing
        End If
        pOri.Cerrar()
        pOri = Nothing
        End Try

        ' The count is reported only on success; the early return leaves it at 0.
        nArchivosGenerados = nArchivosGenerados2
        Return True

    End Function

    Private Function ReemplazarCampos(pOri As __PdfProcessor, ByVal s As String, ByVal pagina As Integer) As String
        ' The source folder is written with "\" separators, matching the folder template
        ' convention.
        If InStr(s, "{{CarpetaArchivo}}") Then
            s = s.Replace("{{CarpetaArchivo}}", IO.Path.GetDirectoryName(pOri.Archivo).Replace(IO.Path.DirectorySeparatorChar, "\"c))
        End If

        ' Repeats until the text stops changing, because each pass replaces only the first custom
        ' {{Pagina::fmt}} format found. For page 7, {{Pagina000}} gives 007 and {{Pagina::0000}}
        ' gives 0007.
        Do While InStr(s, "{{Pagina") <> 0
            Dim anterior As String = s
            s = s.Replace("{{Pagina}}", Format(pagina))
            s = s.Replace("{{Pagina000}}", Format(pagina, "000"))
            s = s.Replace("{{Pagina00}}", Format(pagina, "00"))
            Dim s2 = s.STR_TextoEntreTexto("{{Pagina::", "}}", 0)
            ' When no custom format is present, s2 is empty and this replace finds nothing, so the
            ' loop ends on an unchanged string.
            s = s.Replace("{{Pagina::" & s2 & "}}", Format(pagina, s2))
            If s = anterior Then
                Exit Do
            End If
        Loop

        ' Same scheme for the current date: {{Hoy}} uses the short date pattern, and {{Hoy::fmt}}
        ' uses any custom format.
        Do While InStr(s, "{{Hoy") <> 0
            Dim anterior As String = s
            s = s.Replace("{{Hoy}}", Format(Now, "d"))
            Dim s2 = s.STR_TextoEntreTexto("{{Hoy::", "}}", 0)
            s = s.Replace("{{Hoy::" & s2 & "}}", Format(Now, s2))
            If s = anterior Then
                Exit Do
            End If
        Loop

        ' {{Campo1}} to {{Campo4}} take the text read from the page being extracted, at the
        ' coordinates in the matching editor.
        For i = 1 To 4
            If InStr(s, "{{Campo" & i & "}}") Then
                Dim coord As String
                Select Case i
                    Case 1
                        coord = TCampo1.Text
                    Case 2
                        coord = TCampo2.Text
                    Case 3
                        coord = TCampo3.Text
                    Case Else
                        coord = TCampo4.Text
                End Select

                ' An undefined field only shows a message; its placeholder stays in the name.
                If coord = "" Then
                    MsgBox("No se han definido las coordenadas del campo " & i)
                Else
                    ' Reads from the source processor, not the copy, so page numbers refer to the
                    ' original document.
                    Dim sCampo As String = pOri.ExtraerTexto(pagina, coord, False)

                    s = s.Replace("{{Campo" & i & "}}", sCampo)
                End If
            End If

        Next

        ' Cleaning runs last, so text read from the page or produced by a date format cannot bring
        ' line breaks or "/" into the path.
        s = QuitarCaracteresNoAdmitidos(s)

        Return s
    End Function

    Private Sub TPagina_EditValueChanged(sender As Object, e As EventArgs) Handles TPagina.EditValueChanged
        ColocaValores()
    End Sub

    Private Function QuitarCaracteresNoAdmitidos(s As String) As String
        ' "\" and ":" are kept on purpose, so drive letters and folder separators in the resolved
        ' path survive.
        s = s.Replace(vbCr, "")
        s = s.Replace(vbLf, "")
        s = s.Replace(vbTab, "")
        s = s.Replace("/", "")
        s = s.Replace("*", "")
        s = s.Replace("?", "")
        s = s.Replace("""", "")
        s = s.Replace("<", "")
        s = s.Replace(">", "")
        s = s.Replace("|", "")
        Return s
    End Function

    Private Sub SplitC_SplitGroupPanelCollapsed(sender As Object, e As DevExpress.XtraEditors.SplitGroupPanelCollapsedEventArgs) Handles SplitC.SplitGroupPanelCollapsed
        ' The preview is rebuilt when the panel is expanded and removed when the document has
        ' gone.
        ColocaValores()
    End Sub


    Private Sub CambiarNumeroPagina(pagina As Integer)
        ' Setting the text fires TPagina_EditValueChanged, so a page change in the viewer
        ' refreshes the field values for that page.
        TPagina.Text = pagina.ToString
    End Sub

    Private Function EliminarControlesVisorPdf() As Boolean
        Try
            ' The viewer is assumed to be the first control in Panel2, the same place where
            ' ColocaValores adds its handler.
            If SplitC.Panel2.Controls.Count > 0 Then
                If TypeOf SplitC.Panel2.Controls(0) Is StrPdfViewer Then
                    RemoveHandler DirectCast(SplitC.Panel2.Controls(0), StrPdfViewer).CambiaNumeroPagina, AddressOf CambiarNumeroPagina
                End If
                SplitC.Panel2.Controls.Clear()
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function ColocaValores() As Boolean
        Try
            ' The current page in the editor drives both the viewer and the field values below.
            Dim nPagina As Integer = Me.TPagina.Text.A_Integer(False)

            ' Asking for the processor also opens or closes the cached file to match the current
            ' selection.
            If PdfProcOrigen() Is Nothing Then
                EliminarControlesVisorPdf()
                Me.TPagina.Text = ""
            Else
                If SplitC.Collapsed = False Then
                    ' Recorded before MostrarArchivo so the page handler is attached only when the
                    ' viewer is first created, never twice on the same viewer.
                    Dim yaPanelConVisor As Boolean = (SplitC.Panel2.Controls.Count > 0)

                    MostrarArchivo(SplitC.Panel2,
                                   PdfProcOrigen().Archivo,
                                   nPagina
                                   )

                    If SplitC.Panel2.Controls.Count > 0 AndAlso yaPanelConVisor = False Then
                        If TypeOf SplitC.Panel2.Controls(0) Is StrPdfViewer Then
                            AddHandler DirectCast(SplitC.Panel2.Controls(0), StrPdfViewer).CambiaNumeroPagina, AddressOf CambiarNumeroPagina
                        End If
                    End If
                End If
            End If


            ' Out-of-range or missing pages blank every value label instead of reading text.
            If PdfProcOrigen() Is Nothing OrElse nPagina <= 0 OrElse nPagina > PdfProcOrigen.NumeroPaginas Then
                Me.LValor1.Text = ""
                Me.LValor2.Text = ""
                Me.LValor3.Text = ""
                Me.LValor4.Text = ""
                Me.LValorSeleccion.Text = ""

                Return True
            End If

            ' Each editor holds coordinates; its label shows the text found there on the current
            ' page, as a live preview of the {{CampoN}} values.
            If String.IsNullOrWhiteSpace(TCampo1.Text) Then
                LValor1.Text = ""
            Else
                LValor1.Text = PdfProcOrigen.ExtraerTexto(nPagina, Me.TCampo1.Text, False)
            End If

            If String.IsNullOrWhiteSpace(TCampo2.Text) Then
                LValor2.Text = ""
            Else
                LValor2.Text = PdfProcOrigen.ExtraerTexto(nPagina, Me.TCampo2.Text, False)
            End If

            If String.IsNullOrWhiteSpace(TCampo3.Text) Then
                LValor3.Text = ""
            Else
                LValor3.Text = PdfProcOrigen.ExtraerTexto(nPagina, Me.TCampo3.Text, False)
            End If

            If String.IsNullOrWhiteSpace(TCampo4.Text) Then
                LValor4.Text = ""
            Else
                LValor4.Text = PdfProcOrigen.ExtraerTexto(nPagina, Me.TCampo4.Text, False)
            End If

            If String.IsNullOrWhiteSpace(TSeleccionActual.Text) Then
                LValorSeleccion.Text = ""
            Else
                LValorSeleccion.Text = PdfProcOrigen.ExtraerTexto(nPagina, Me.TSeleccionActual.Text, False)
            End If


            If nPagina > PdfProcOrigen.NumeroPaginas Then
                If PdfProcOrigen.NumeroPaginas > 0 Then
                    Me.TPagina.Text = "1"
                Else
                    Me.TPagina.Text = ""
                End If
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub TCampo1_EditValueChanged(sender As Object, e As EventArgs) Handles TCampo1.EditValueChanged, TCampo2.EditValueChanged, TCampo3.EditValueChanged, TCampo4.EditValueChanged, TSeleccionActual.EditValueChanged
        ' Refreshes the preview values and, under a selected template, enables saving.
        ColocaValores()
        If Me.CoConfiguracion.Text <> "" Then
            'Marcar que hay algo por guardar
            Me.BBI_GuardarPlantilla.Enabled = True
        End If
    End Sub

    Private Sub BPaginaMenos_Click(sender As Object, e As EventArgs) Handles BPaginaMenos.Click
        Try
            If PdfProcOrigen() Is Nothing Then
                Me.TPagina.Text = ""
            Else

                If PdfProcOrigen.NumeroPaginas = 0 Then
                    Me.TPagina.Text = "0"
                Else
                    ' Clamped at 1, so "1" stays 1. A document with no pages shows "0".
                    Me.TPagina.Text = Math.Max(Me.TPagina.Text.A_Integer(False) - 1, 1).ToString
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BPaginaMas_Click(sender As Object, e As EventArgs) Handles BPaginaMas.Click
        Try
            If PdfProcOrigen() Is Nothing Then
                Me.TPagina.Text = ""
            Else
                If PdfProcOrigen.NumeroPaginas = 0 Then
                    Me.TPagina.Text = "0"
                Else
                    ' Clamped at the page count, so on a 12-page file "12" stays 12.
                    Me.TPagina.Text = Math.Min(Me.TPagina.Text.A_Integer(False) + 1, PdfProcOrigen.NumeroPaginas).ToString
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub BBI_NuevaPlantilla_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_NuevaPlantilla.ItemClick
        Try
            Dim nombre As String = ""
            ' The name is checked against existing templates first, so two templates never share a
            ' name.
            If StrInputBox("Nombre:", nombre, False, False, "", False, False, False, False) Then
                If _colPlantillaExtraerPaginas.Existe(nombre) Then
                    MsgBox("Ya existe una configuración con ese nombre")
                Else
                    Dim nPlantilla As New __PlantillaExtraerPaginas
                    nPlantilla.Plantilla = nombre
                    _colPlantillaExtraerPaginas.Add(nPlantilla)
                    _colPlantillaExtraerPaginas.RellenaCombo(Me.CoConfiguracion)
                    ' Selecting the new entry loads its empty values into the editors through
                    ' CoConfiguracion_SelectedIndexChanged.
                    SituarConfiguracion(nombre)

                    ' Must follow the selection, because the selection handler disables saving and
                    ' the new template exists only in memory.
                    Me.BBI_GuardarPlantilla.Enabled = True
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TCarpeta_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TCarpeta.ButtonClick
        Try
            Dim dlg = New FolderBrowserDialog

            ' Fills only the folder editor; its change handler then marks the template as
            ' modified.
            If dlg.ShowDialog = DialogResult.OK Then
                Me.TCarpeta.Text = dlg.SelectedPath
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CoConfiguracion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoConfiguracion.SelectedIndexChanged
        Try

            If Me.CoConfiguracion.Text = "" Then
                'No hay configuración

            Else
                ' Copies the chosen template into the editors. A missing field becomes an empty
                ' editor, and a 0 page limit becomes an empty box.
                Dim nPlantilla = _colPlantillaExtraerPaginas.Plantilla(Me.CoConfiguracion.Text)

                If nPlantilla.Campo1 Is Nothing Then
                    Me.TCampo1.Text = ""

                Else

                    ' Coordinates are shown as semicolon-separated text, the same form
                    ' AsignarDatos reads back into __Campo.
                    Me.TCampo1.Text = nPlantilla.Campo1.CoordenadasPuntoComa(True)
                End If

                If nPlantilla.Campo2 Is Nothing Then
                    TCampo2.Text = ""

                Else
                    TCampo2.Text = nPlantilla.Campo2.CoordenadasPuntoComa(True)
                End If

                If nPlantilla.Campo3 Is Nothing Then
                    TCampo3.Text = ""

                Else
                    TCampo3.Text = nPlantilla.Campo3.CoordenadasPuntoComa(True)
                End If

                If nPlantilla.Campo4 Is Nothing Then
                    TCampo4.Text = ""

                Else
                    TCampo4.Text = nPlantilla.Campo4.CoordenadasPuntoComa(True)
                End If

                TCarpeta.Text = nPlantilla.NombreCarpeta

                TNombre.Text = nPlantilla.NombreArchivo

                If nPlantilla.DesdePagina = 0 Then
                    TDesde.Text = ""
                Else
                    TDesde.Text = nPlantilla.DesdePagina.ToString
                End If

                If nPlantilla.HastaPagina = 0 Then
                    THasta.Text = ""
                Else
                    THasta.Text = nPlantilla.HastaPagina.ToString
                End If

                nPlantilla = Nothing
            End If

            If CoConfiguracion.Text = "" Then
                BBI_BorrarPlantilla.Enabled = False
            Else
                BBI_BorrarPlantilla.Enabled = True
            End If
            ' Disabled last, because filling the editors above fires the change handlers, which
            ' would otherwise mark a freshly loaded template as modified.
            BBI_GuardarPlantilla.Enabled = False

        Catch ex As Exception
        End Try
    End Sub


    Private Sub BBI_BorrarPlantilla_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_BorrarPlantilla.ItemClick
        Try
            If CoConfiguracion.Text = "" Then
                DarMensaje("No hay configuración seleccionada")
            Else
                ' Removal happens only in memory; enabling save lets the user persist it.
                _colPlantillaExtraerPaginas.Remove(_colPlantillaExtraerPaginas.Plantilla(CoConfiguracion.Text))
                _colPlantillaExtraerPaginas.RellenaCombo(CoConfiguracion)
                BBI_GuardarPlantilla.Enabled = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_GuardarPlantilla_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_GuardarPlantilla.ItemClick
        Try
            ' With no template selected, AsignarDatos changes nothing but the collection is still
            ' written, which is how deletions are saved.
            AsignarDatos()
            _colPlantillaExtraerPaginas.GuardarConfiguracion()
            BBI_GuardarPlantilla.Enabled = False
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Function AsignarDatos() As Boolean
        Try
            If Me.CoConfiguracion.Text = "" Then
                Return False
            End If

            Dim nPlantilla = _colPlantillaExtraerPaginas.Plantilla(CoConfiguracion.Text)

            ' Every field is rebuilt from its editor, empty ones included, so clearing an editor
            ' clears that field in the template.
            nPlantilla.Campo1 = New __Campo(Me.TCampo1.Text, True)
            nPlantilla.Campo2 = New __Campo(Me.TCampo2.Text, True)
            nPlantilla.Campo3 = New __Campo(Me.TCampo3.Text, True)
            nPlantilla.Campo4 = New __Campo(Me.TCampo4.Text, True)

            nPlantilla.NombreArchivo = Me.TNombre.Text
            nPlantilla.NombreCarpeta = Me.TCarpeta.Text
            nPlantilla.DesdePagina = Me.TDesde.Text.A_Integer(False)
            nPlantilla.HastaPagina = Me.THasta.Text.A_Integer(False)

            nPlantilla = Nothing
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function


    Private Function SituarConfiguracion(nombre As String) As Boolean
        Try
            For i = 0 To CoConfiguracion.Properties.Items.Count - 1
                Dim p = CoConfiguracion.Properties.Items(i).ToString
                ' Matching ignores case, like the duplicate check on list entries.
                If p.ToUpper = nombre.ToUpper Then
                    CoConfiguracion.SelectedIndex = i
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub TDesde_EditValueChanged(sender As Object, e As EventArgs) Handles TDesde.EditValueChanged, THasta.EditValueChanged, TNombre.EditValueChanged, TCarpeta.EditValueChanged
        Try
            ' Edits to the range, name or folder only mark a selected template as needing a save.
            If Me.CoConfiguracion.Text <> "" Then
                'Marcar que hay algo por guardar
                BBI_GuardarPlantilla.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BNuevoArchivo_Click(sender As Object, e As EventArgs) Handles BNuevoArchivo.Click
        Try
            Dim archivo = FormAbrirArchivo("Abrir archivo", "", "*.pdf|*.pdf", True)

            If archivo <> "" Then
                ' The dialog's result is split on commas into separate paths.
                Dim archs = archivo.Split(","c)
                PonArchivos(archs, False)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Function PonArchivos(archivos() As String, Optional omitirMensaje As Boolean = False) As Boolean

        Dim addCount As Integer = 0
        For Each s In archivos
            ' Blank entries are skipped silently.
            If String.IsNullOrWhiteSpace(s) Then
                Continue For
            End If
            Dim añadir As Boolean = True

            For Each elemento In ListaArchivos.Items
                Dim existente = CStr(elemento)
                ' Duplicates are found by case-insensitive comparison, so a path that differs only
                ' in case is not added twice.
                If existente.ToUpper = s.ToUpper Then
                    DarMensaje("Ya estaba " & s)
                    añadir = False
                    Exit For
                End If
            Next
            If añadir Then
                ' Only paths that exist on disk are listed and counted.
                If IO.File.Exists(s) Then
                    ListaArchivos.Items.Add(s)
                    addCount += 1
                Else

                    MsgBox("No existe " & s)
                End If
            End If
        Next
        ' The constructor suppresses this count; picking or dropping files shows it.
        If omitirMensaje = False Then
            DarMensaje(addCount & " archivos añadidos")
        End If

        Return True
    End Function

    Private Sub ListaArchivos_DragDrop(sender As Object, e As DragEventArgs) Handles ListaArchivos.DragDrop
        Try
            Dim data = e.Data.GetData(DataFormats.FileDrop)
            If data IsNot Nothing Then
                ' Non-string data turns into Nothing here.
                Dim archivos = TryCast(data, String())
                PonArchivos(archivos, False)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListaArchivos_DragEnter(sender As Object, e As DragEventArgs) Handles ListaArchivos.DragEnter
        Try
            ' Allows copy drops only when files are being dragged.
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BQuitarArchivo_Click(sender As Object, e As EventArgs) Handles BQuitarArchivo.Click
        Try
            If ListaArchivos.SelectedItem IsNot Nothing Then
                ' The list change fires the selection handler, which refreshes the preview.
                ListaArchivos.Items.Remove(ListaArchivos.SelectedItem)
            Else
                DarMensaje("Indique el archivo")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBI_Info_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Info.ItemClick
        Try


            ' Shows the path of the template configuration file and the current year.
            Dim s = "Contoso PDF Tools" & vbCrLf &
                "*************" & vbCrLf &
                "· Ruta de archivo de configuración: " & __ColPlantillaExtraerPaginas.__ArchivoConfiguracion & vbCrLf &
                vbCrLf &
                "CONTOSO " & Format(Now, "yyyy")

            MsgBox(s)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ListaArchivos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListaArchivos.SelectedIndexChanged
        Try
            ' Selecting another file makes PdfProcOrigen switch its cached processor and rebuild
            ' the preview.
            ColocaValores()
        Catch ex As Exception
        End Try
    End Sub
End Class
