' Main window for a collection of cross-sections: a list view shows them, a panel draws the
' selected one, and menu handlers edit, rotate, cut, copy, import, export and print the sections.
' Most handlers find a section by the number in the row's first column, act on ColSecc, then call
' LV_RellenaLista so the list matches the collection again. As the mouse moves over the panel, the
' width and depth at the cursor are measured and cached in screen coordinates in the private
' fields. P1_Paint then reads that cache to draw red guide lines or centroid marks. The status
' labels also act as flags between the mouse handler and the painter: an empty label means nothing
' is drawn for that direction.
Imports TallaVik

Public Class FJaldaFen
    ''' <summary>
    ''' Shared section collection; a caller may assign it before the form loads, otherwise Load
    ''' creates an empty one.
    ''' </summary>
    Public ColSecc As ColSecciones
    ''' <summary>
    ''' Passed to every PantallaEditar call from this form as its second argument.
    ''' </summary>
    Public z_MostrarArmado As Boolean = True
    ''' <summary>
    ''' Cache filled by P1_MouseMove and read by P1_Paint: _yMin/_yMax/_yg_franja are in panel
    ''' pixels once converted, and _zActual is the raw mouse Y in pixels.
    ''' </summary>
    Private _yMin, _yMax, _zActual, _yg_franja As Double
    ''' <summary>
    ''' Counterpart cache for the vertical direction: _zMin/_zMax/_zg_franja end in panel pixels,
    ''' and _yActual holds the raw mouse X.
    ''' </summary>
    Private _zMin, _zMax, _yActual, _zg_franja As Double


    Private Sub FJaldaFen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only builds a new collection when none was injected, so a collection handed in by a
            ' caller is kept.
            If ColSecc Is Nothing Then
                ColSecc = New ColSecciones(False)
            End If
            ' Column headers are set before the rows are filled, so each row lines up with its
            ' columns.
            ColSecc.EncabezamientosLV(LVSecc)
            ColSecc.LV_RellenaLista(LVSecc) 'Lista
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try

    End Sub

    '********************************************** BARRA DE MENUS
    Private Sub BNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNueva.Click, NuevaSeccionMenuItem.Click
        Try
            ' Position 0 is passed instead of a selected section's number, so the editor opens
            ' without an existing row.
            ColSecc.PantallaEditar(0, z_MostrarArmado, False, False)
            ColSecc.LV_RellenaLista(LVSecc) 'Lista
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub BSelGirar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSelGirar.Click, GirarToolStripMenuItem.Click
        Try
            ' Default angle shown in the prompt; the prompt writes the user's entry back into x.
            Dim x As String = "0"
            If MITEVEX.Util.StrInputBox("Giro en grados (antihorario)", x, True, False, "", False, False, False, False) = True Then
                ' Implicit String-to-Double conversion; a non-numeric entry throws and ends up in
                ' the MsgBox of the Catch.
                Dim Num As Double = x
                Dim Item As ListViewItem
                ' The same angle is applied to every selected row, each looked up by the number in
                ' its first column.
                For Each Item In LVSecc.SelectedItems
                    Dim Pos As Integer = Item.Text.A_Integer(False)
                    ColSecc(Pos).Girar(Num)
                Next
                ' Refreshes the list because a rotation can change the values shown in the
                ' columns.
                ColSecc.LV_RellenaLista(LVSecc) 'Lista
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub BSelUnidades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSelUnidades.Click, UnidadesToolStripMenuItem.Click
        '*** ABRE LA PANTALLA DE UNIDADES
        Try
            ' The dialog receives both the list and the collection; the list is refilled after it
            ' closes in case units changed.
            Dim frm As New FUnidades
            frm.LV = LVSecc
            frm.ColSecc = ColSecc
            frm.ShowDialog()
            ColSecc.LV_RellenaLista(LVSecc) 'Lista
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub MenuSelBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSelBorrar.Click, _
                                                                                BorrarToolStripMenuItem.Click
        ''*** BORRA LA SECCION SELECCIONADA   
        Try
            If MsgBox("Se borrarán todas las secciones seleccionadas", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Walks the rows from last to first, so removing one row never shifts the
                ' positions of rows still to be checked.
                Dim total As Integer = LVSecc.Items.Count
                For i As Integer = total To 1 Step -1
                    If LVSecc.Items(i - 1).Selected Then
                        ' Removes by the 1-based row position, not by the number in the row text,
                        ' so this relies on list row i showing collection item i. Example: with 3
                        ' rows and rows 1 and 3 selected, Remove(3) runs first, then Remove(1).
                        ColSecc.Remove(i)
                    End If
                Next
            End If
            ' Runs even when the user answered No; the list refresh and panel redraw are then
            ' harmless.
            ColSecc.LV_RellenaLista(LVSecc) 'Lista
            P1.Invalidate()
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub BEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                               Handles BEditar.Click, EditarMenuItem.Click
        '*** ABRE PANTALLA DE EDICION
        Try
            EditarActual()
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the editor only for the first selected row; with nothing selected it does nothing.
    ''' </summary>
    Public Sub EditarActual()
        Try
            If LVSecc.SelectedItems.Count > 0 Then
                Dim Pos As Integer = LVSecc.SelectedItems.Item(0).Text.A_Integer(False)
                '*** ABRE PANTALLA DE EDICION
                ColSecc.PantallaEditar(Pos, z_MostrarArmado, False, False)
                ColSecc.LV_RellenaLista(LVSecc) 'Lista
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub P1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseMove
        Try
            ' A fresh plan view is built on each move event and then fitted by Centrar, so it uses
            ' the same scale and origin the section would be drawn with in a panel of this size.
            Dim VistaSeccion As New EVROLIN.Dibujo.__Vista("Defecto", EVROLIN.Dibujo.__Vista.TiposVista.Planta, 0, 0)
            If LVSecc.SelectedItems.Count = 0 Then Exit Sub
            ' Pos comes from the row text by implicit conversion; a bad value throws and is
            ' swallowed by the empty Catch.
            Dim Pos As Integer = LVSecc.SelectedItems.Item(0).Text
            ColSecc(Pos).Centrar(P1.Width, P1.Height, VistaSeccion)
            ' Converts the mouse pixel to section coordinates. Example: e.X=250, XsOrigen=150,
            ' EscalaX=100 gives yd=1.00.
            Dim yd As Double = (e.X - VistaSeccion.XsOrigen) / VistaSeccion.EscalaX
            ' Rounds to two decimals so the label shows the same coordinate used for the
            ' measurement.
            yd = Format(yd, "0.00").A_Double(False)
            Dim zd As Double = (e.Y - VistaSeccion.YsOrigen) / VistaSeccion.EscalaZ
            zd = Format(zd, "0.00").A_Double(False)
            ' Seeds the extremes with opposite sentinels before they are passed to Ancho and
            ' Canto.
            _zMin = 99999 : _zMax = -99999 : _yMin = 99999 : _yMax = -99999
            ' a is the width at depth zd and c is the depth at abscissa yd; the extremes and strip
            ' centroid arguments feed the guide drawing.
            Dim a As Double = ColSecc(Pos).Ancho(0, zd, _yMin, _yMax, _yg_franja)
            Dim c As Double = ColSecc(Pos).Canto(0, yd, _zMin, _zMax, _zg_franja)
            ' Keeps the raw cursor pixels: the vertical guide is drawn at _yActual and the
            ' horizontal one at _zActual.
            _yActual = e.X : _zActual = e.Y
            ' A zero width means the cursor row misses the section; the label is then cleared, and
            ' P1_Paint skips the horizontal guide.
            If a <> 0 Then
                ' Converts the extremes and centroid from section coordinates to panel pixels,
                ' because P1_Paint draws in pixels.
                _yMin = VistaSeccion.Xsc(_yMin)
                _yMax = VistaSeccion.Xsc(_yMax)
                _yg_franja = VistaSeccion.Xsc(_yg_franja)
                LAncho.Text = "b(" & zd & ")=" & Format(a, "0.00##")
            Else
                LAncho.Text = ""
            End If
            If c <> 0 Then
                _zMin = VistaSeccion.Ysc(_zMin)
                _zMax = VistaSeccion.Ysc(_zMax)
                _zg_franja = VistaSeccion.Ysc(_zg_franja)
                LCanto.Text = "h(" & yd & ")=" & Format(c, "0.00##")
            Else
                LCanto.Text = ""
            End If
            ' Repaints on every move only when one of the drawing options is on; otherwise only
            ' the labels update.
            If DibujarLineasAnchoCantoMenuItem.Checked Or DibujarGAnchoCantoMenuItem.Checked Then
                P1.Invalidate()
            End If
        Catch Ex As Exception
        End Try
    End Sub
    Private Sub MenuSelPegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                        Handles BSElPegar.Click, PegarToolStripMenuItem.Click

        '*** PEGA LAS SECCIONES DE COPIaR
        Try
            ' Pasted sections are recalculated for compression before the list is refilled, so the
            ' columns show computed values.
            ColSecc.Pegar()
            ColSecc.Calcular(ClSeccion.TiposCalculo.Compresion, 0)
            ColSecc.LV_RellenaLista(LVSecc) 'Lista
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Public Sub ImprimirListadoLineas()
        '*** IMPRIME EL LISTADO
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Builds a page of fixed-width text lines: one header line, one blank line, then one
            ' line per selected row.
            Dim Imp As New StrPrint.StrPrint
            '*** Inicia el Editor
            Imp.IniciarSelraTra()
            Imp.SelraTra.ColocarMarco = True
            Imp.SelraTra.TituloNombre = "Listado de secciones"
            Imp.SelraTra.TituloDescripcion = ""
            Imp.SelraTra.PiePaginaIzquierda = "STR Cálculo de estructuras"
            Imp.SelraTra.PiePaginaDerecha = ""

            '*** cabeceras
            Dim Cad As String
            ' Twelve leading spaces offset the header relative to the data lines, which start with
            ' a space and the row number.
            Cad = Space(12)

            Dim esNum As Boolean
            Dim NumDec As Integer
            For c As Integer = 0 To LVSecc.Columns.Count - 1
                ' Right-aligned list columns count as numeric; the flag goes to STR_PonEspacios as
                ' its second argument.
                If LVSecc.Columns(c).TextAlign = HorizontalAlignment.Right Then
                    esNum = True
                Else
                    esNum = False
                End If
                ' Size passed to STR_PonEspacios per column index: 6 for column 1, 10 for column
                ' 2, 13 for column 7, 9 for all others. The same table is repeated for the data
                ' rows so headers and values match.
                Select Case c
                    Case 1
                        NumDec = 6
                    Case 2
                        NumDec = 10
                    Case 7
                        NumDec = 13
                    Case Else
                        NumDec = 9
                End Select
                Cad = Cad & " " & LVSecc.Columns(c).Text.STR_PonEspacios(NumDec, esNum, False)
            Next
            Imp.DibujaTexto("N", Cad, Nothing, 0, Nothing, 0)
            Imp.DibujaTexto("N", "", Nothing, 0, Nothing, 0)
            Dim item As ListViewItem
            ' Only selected rows are printed; with no selection the page holds just the headers.
            For Each item In LVSecc.SelectedItems
                Cad = ""

                ' The row number is padded separately; the loop below starts at column 1 because
                ' column 0 is the item text itself.
                Cad = Cad & " " & item.Text.STR_PonEspacios(6, False, False)
                For c As Integer = 1 To LVSecc.Columns.Count - 1
                    Select Case c
                        Case 1
                            NumDec = 6
                        Case 2
                            NumDec = 10
                        Case 7
                            NumDec = 13
                        Case Else
                            NumDec = 9
                    End Select
                    If LVSecc.Columns(c).TextAlign = HorizontalAlignment.Right Then
                        esNum = True
                    Else
                        esNum = False
                    End If
                    Cad = Cad & " " & item.SubItems(c).Text.STR_PonEspacios(NumDec, esNum, False)
                Next
                Imp.DibujaTexto("N", Cad, Nothing, 0, Nothing, 0)
            Next
            ' The cursor is restored before the print preview opens, and also in the Catch so an
            ' error never leaves the wait cursor.
            Cursor.Current = Cursors.Default
            Imp.IniciaImpresion("")
        Catch Ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(Ex.ToString)
        End Try
    End Sub  'ListaItems
    ''' <summary>
    ''' Prints one block per selected row: a heading with number and name, then each remaining
    ''' column as "title: value" indented 25 spaces, and a blank separator line.
    ''' </summary>
    Public Sub ImprimirListado()
        '*** IMPRIME EL LISTADO ANTIGUO
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim Imp As New StrPrint.StrPrint
            '*** Inicia el Editor
            Imp.IniciarSelraTra()
            Imp.SelraTra.ColocarMarco = True
            Imp.SelraTra.TituloNombre = "Listado de secciones"
            Imp.SelraTra.TituloDescripcion = ""
            Imp.SelraTra.PiePaginaIzquierda = "STR Cálculo de estructuras"
            Imp.SelraTra.PiePaginaDerecha = ""
            Dim item As ListViewItem
            For Each item In LVSecc.SelectedItems
                ' Column 1 is printed as the name on the heading line, so the detail loop starts
                ' at column 2.
                Dim Cad As String = "Nº sección: " & item.Text.STR_PonEspacios(7, True, False) & "      Nombre:    " & _
                                                                                                  item.SubItems(1).Text
                Imp.DibujaTexto("N", Cad, Nothing, 0, Nothing, 0)
                For c As Integer = 2 To LVSecc.Columns.Count - 1
                    Cad = Space(25) & (LVSecc.Columns(c).Text & ":").STR_PonEspacios(11, False, False) & item.SubItems(c).Text.STR_PonEspacios(18, True, False)
                    Imp.DibujaTexto("N", Cad, Nothing, 0, Nothing, 0)
                Next
                Imp.DibujaTexto("N", " ", Nothing, 0, Nothing, 0)
            Next
            Cursor.Current = Cursors.Default
            Imp.IniciaImpresion("")
        Catch Ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub LVSecc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVSecc.SelectedIndexChanged
        ' Clearing both labels disables the guides in P1_Paint until the mouse moves again, so
        ' guides measured on the previous section are never drawn over the new one.
        LAncho.Text = ""
        LCanto.Text = ""
        'limpiar distancias
        P1.Invalidate()
    End Sub
    Private Sub FJaldaFen_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' A repaint of the form also repaints the panel.
        P1.Invalidate()
    End Sub
    Private Sub P1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles P1.Paint
        Try
            ' SeleccionId returns an empty string when nothing is selected; the Else branch then
            ' clears all four labels.
            Dim Pos As String = MITEVEX.Form.Control.LV.SeleccionId(LVSecc, False)
            If Pos <> "" Then
                Dim _Id As Integer = Pos.A_Integer(False)
                Dim Sec As ClSeccion
                Sec = ColSecc(_Id)
                Sec.Dibuja(e.Graphics, P1.Width, P1.Height, True, True, 0, True, False, 0)
                '*** Escribe los datos del máximo ancho y canto
                Dim AnchoMax As Double = Sec.AnchoMax(0, 0, 0)
                Dim CantoMax As Double = Sec.CantoMax(0, 0, 0)
                'formatee los valores dependiendo del máximo valor obtenido
                Dim maximoFormato As Double = Math.Max(AnchoMax, CantoMax)
                Dim formato As String
                Select Case maximoFormato
                    Case Is < 10
                        formato = "0.00##"
                    Case Is < 100
                        formato = "0.00"
                    Case Is < 1000
                        formato = "0.0"
                    Case Else
                        formato = "0"
                End Select
                LAnchoMaximo.Text = "Ancho max=" & Format(AnchoMax, formato)
                LCantoMaximo.Text = "Canto max=" & Format(CantoMax, formato)
                If DibujarLineasAnchoCantoMenuItem.Checked Or DibujarGAnchoCantoMenuItem.Checked Then

                    ' A non-empty label means P1_MouseMove found the cursor inside the section in
                    ' that direction and left valid pixel values in the cache.
                    If LCanto.Text <> "" Then
                        If DibujarLineasAnchoCantoMenuItem.Checked Then _
                              EVROLIN.Dibujo.DibujaLinea(e.Graphics, Pens.Red, _yActual, _zMin, _yActual, _zMax)
                        If DibujarGAnchoCantoMenuItem.Checked Then _
                              EVROLIN.Dibujo.DibujaCirculo(e.Graphics, Pens.Red, _yActual, _zg_franja, 2, False, Nothing)
                    End If
                    If LAncho.Text <> "" Then
                        If DibujarLineasAnchoCantoMenuItem.Checked Then _
                                EVROLIN.Dibujo.DibujaLinea(e.Graphics, Pens.Red, _yMin, _zActual, _yMax, _zActual)
                        If DibujarGAnchoCantoMenuItem.Checked Then _
                           EVROLIN.Dibujo.DibujaCirculo(e.Graphics, Pens.Red, _yg_franja, _zActual, 2, False, Nothing)
                    End If
                End If
            Else
                LAncho.Text = ""
                LCanto.Text = ""
                LAnchoMaximo.Text = ""
                LCantoMaximo.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BSelCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSelCopiar.Click, CopiarToolStripMenuItem.Click
        '*** COPIA LAS SECCIONES ACTUALES
        Try
            ' The temporary collection takes the same OmitirHA setting as the main one.
            Dim ColSeccCopiar As New ColSecciones(ColSecc.Materiales.OmitirHA)
            ' Clones of the selected sections are added, not the sections held by ColSecc.
            PasarSeleccion(ColSeccCopiar)
            If ColSeccCopiar.Count > 0 Then
                ' Copiar is called on the temporary collection only, so just the selection ends up
                ' in the copy buffer that Pegar reads.
                ColSeccCopiar.Copiar()
                MITEVEX.Util.DarMensaje("Copiado")
            Else
                MsgBox("Seleccione las secciones a copiar")
            End If
            ColSeccCopiar = Nothing
        Catch Ex As Exception
            MITEVEX.Util.MostrarError(Ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Adds clones of the selected rows to Dcol, indexing ColSecc by 1-based row position, the same
    ''' way the delete handler does.
    ''' </summary>
    Private Sub PasarSeleccion(ByVal Dcol As ColSecciones)
        Try
            Dim total As Integer = LVSecc.Items.Count
            For i As Integer = 1 To total
                If LVSecc.Items(i - 1).Selected Then
                    Dcol.Add(ColSecc(i).Clonar)
                End If
            Next
        Catch Ex As Exception
            MITEVEX.Util.MostrarError(Ex, "")
        End Try
    End Sub
    Private Sub MenuSelOperar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSelOperar.Click, OperarToolStripMenuItem.Click
        '*** TRANSFORMAR
        Try
            Dim frm As New FOperar
            ' The dialog gets this form itself; the list is refreshed only when it closes with OK.
            frm.FormularioPrincipal = Me
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ColSecc.LV_RellenaLista(LVSecc) 'Lista
            End If
        Catch Ex As Exception
            MITEVEX.Util.MostrarError(Ex, "")
        End Try
    End Sub
    Private Sub BSelImprimir_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSelImprimir.MouseDown
        Try
            ' Opens the print submenu as a popup at the point clicked on the button.
            MITEVEX.Form.Control.__Menu.__PopUp(BSelImprimir, ImprimirToolStripMenuItem, e.X, e.Y)
        Catch Ex As Exception
            MITEVEX.Util.MostrarError(Ex, "")
        End Try
    End Sub
    '******************************************************** MENÚS
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click, BCerrar.Click
        Me.Close()
    End Sub
    Private Sub ImportarSeccionesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportarSeccionesToolStripMenuItem.Click
        '*** IMPORTAR SECCIONES
        Try
            ' Sections from the file are loaded into a separate collection; FImportar gets it
            ' together with the main collection and decides what to bring in.
            Dim ColSeccCop As New ColSecciones(ColSecc.Materiales.OmitirHA)
            Dim Archivo As String = MITEVEX.Util.FormAbrirArchivo("", "", "Secciones(*.SEC)|*.SEC|", False)
            Me.Refresh()
            If Archivo <> "" Then
                Dim Frm As New FImportar
                ColSeccCop.LeerArchivo(Archivo)
                Frm.Libreria = ColSeccCop
                Frm.ColOrig = ColSecc
                Frm.Archivo = Archivo
                Frm.ShowDialog()
            End If
            ' Recalculation and list refresh run even when the file dialog was cancelled.
            ColSecc.Calcular(ClSeccion.TiposCalculo.Compresion, 0)
            ColSecc.LV_RellenaLista(LVSecc) 'Lista
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub GrabarSeccionesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrabarSeccionesToolStripMenuItem.Click
        '*** GRABAR SECCIONES
        Try
            Dim Archivo As String = MITEVEX.Util.FormGuardarArchivo("Seleccione archivo", "", "Secciones(*.SEC)|*.SEC|")
            Me.Refresh()
            If Archivo <> "" Then
                ' The second argument is False in this call.
                ColSecc.GrabarSecciones(Archivo, False)
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub AyudaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaToolStripMenuItem.Click
        '*** LLAMADA AL ARCHIVO DE AYUDA
        Try
            ' The help PDF is expected next to the executable; Process.Start opens it with the
            ' program associated with PDF files.
            Dim DirAyuda As String = Application.StartupPath & "\JaldaFenes.pdf"
            If IO.File.Exists(DirAyuda) Then
                Process.Start(DirAyuda)
            Else
                MsgBox("Archivo de ayuda no encontrado" & vbCrLf & DirAyuda)
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub AcercaDeJaldaFenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeJaldaFenToolStripMenuItem.Click
        Try
            Dim dlg As New FAcercaDe
            dlg.ShowDialog()
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub ImprimirListadoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirListadoToolStripMenuItem.Click
        '*** IMPRIME EL LISTADO
        ImprimirListado()
    End Sub
    Private Sub ImprimirSeccionesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirSeccionesToolStripMenuItem.Click
        '*** IMPRIME LAS SECCIONES
        Try
            ' The printer dialog is shown once, and every selected section is then printed with
            ' the same settings.
            Dim printer_settings As New System.Drawing.Printing.PrinterSettings
            MITEVEX.Impresora.Mostrar(printer_settings)
            Dim itm As ListViewItem
            For Each itm In LVSecc.SelectedItems
                Dim Pos As Integer = itm.Text.A_Integer(False)
                ColSecc.Imprime(Pos, printer_settings)
            Next
        Catch Ex As Exception
            MITEVEX.Util.MostrarError(Ex, "")
        End Try
    End Sub
    Private Sub P1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P1.Resize
        P1.Invalidate()
    End Sub
    Private Sub MaterialesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaterialesMenuItem.Click
        Try
            ColSecc.Materiales.MostrarPantallaDefinirMateriales(Nothing)
        Catch Ex As Exception
            MITEVEX.Util.MostrarError(Ex, "")
        End Try
    End Sub
    Private Sub ExportarXMLMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarXMLMenuItem.Click
        Try
            Dim Archivo As String = MITEVEX.Util.FormGuardarArchivo("Archivo XML", _
                                  "*.XML", "Archivo XML|*.XML")
            If Archivo <> "" Then
                ' Create overwrites the file if it already exists, since the save dialog has
                ' already confirmed the overwrite.
                Dim fs As IO.FileStream = IO.File.Open(Archivo, IO.FileMode.Create)
                Try
                    ' The serializer writes the whole ColSecc object, not only the selected rows.
                    Dim xmlSerializer As New Xml.Serialization.XmlSerializer(GetType(ColSecciones))
                    xmlSerializer.Serialize(fs, ColSecc)
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
                ' The inner Catch keeps serialization errors from skipping this Close, so the file
                ' handle is released; if Open itself fails, the outer Catch handles it.
                fs.Close()
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub
    Private Sub ImprimirToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripMenuItem1.Click
        '*** IMPRIME LAS CELDAS
        Try
            ' Prints only the first selected section, unlike the handler that prints all selected
            ' ones.
            If LVSecc.SelectedItems.Count > 0 Then
                Dim printer_settings As New System.Drawing.Printing.PrinterSettings
                MITEVEX.Impresora.Mostrar(printer_settings)
                Dim Pos As Integer = LVSecc.SelectedItems.Item(0).Text.A_Integer(False)
                ColSecc.Imprime(Pos, printer_settings)
            End If
        Catch Ex As Exception
            MITEVEX.Util.MostrarError(Ex, "")
        End Try
    End Sub
    Private Sub CopiarDibujoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarDibujoToolStripMenuItem.Click
        '*** COPIAR EL DIBUJO
        Try
            Dim Pos As String = MITEVEX.Form.Control.LV.SeleccionId(LVSecc, False)
            If Pos <> "" Then
                ' The bitmap has the panel's size, and Dibuja gets the same arguments as in
                ' P1_Paint, so the image matches the panel but without the red guides.
                Dim Img As New Bitmap(P1.Width, P1.Height)
                Dim g As Graphics = Graphics.FromImage(Img)
                Dim _Id As Integer = Pos.A_Integer(False)
                ColSecc(_Id).Dibuja(g, P1.Width, P1.Height, True, True, 0, True, False, 0)
                ' The drawing context is disposed before the bitmap goes to the clipboard.
                g.Dispose()
                Clipboard.SetDataObject(Img)
            End If
        Catch Ex As Exception
            MITEVEX.Util.MostrarError(Ex, "")
        End Try
    End Sub
    Private Sub DibujarLineasAnchoCantoMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DibujarLineasAnchoCantoMenuItem.Click
        P1.Invalidate()
    End Sub
    Private Sub DibujarGAnchoCantoMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DibujarGAnchoCantoMenuItem.Click
        P1.Invalidate()
    End Sub
    Private Sub ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                          Handles ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem.Click
        Try
            ' Default of 16 points per circle; the string is passed on and converted implicitly,
            ' so a non-numeric entry throws into the Catch.
            Dim NumPuntos As String = "16"
            If MITEVEX.Util.StrInputBox("Número de puntos por cada círculo", NumPuntos, True, False, "", False, False, False, False) = True Then
                Dim Item As ListViewItem
                For Each Item In LVSecc.SelectedItems
                    Dim Pos As Integer = Item.Text.A_Integer(False)
                    ColSecc(Pos).ReemplazarContornosCircularesPorPoligonales(NumPuntos, False)
                Next
                ColSecc.LV_RellenaLista(LVSecc) 'Lista
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try

    End Sub
    Private Sub GenerarSecciónRecortadaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerarSecciónRecortadaToolStripMenuItem.Click
        RecortarSeleccion(False)
    End Sub
    ''' <summary>
    ''' For each selected section, asks for four bounds and adds the cut section to the collection
    ''' as a new entry; SoloHormigon chooses RecortarSeccionSoloHormigon over RecortarSeccion.
    ''' </summary>
    Private Function RecortarSeleccion(ByVal SoloHormigon As Boolean) As Boolean
        Try
            Dim Item As ListViewItem
            For Each Item In LVSecc.SelectedItems
                Dim Pos As Integer = Item.Text.A_Integer(False)
                ' Defaults for the prompts; each prompt writes the user's entry back into its
                ' string.
                Dim x As String = "999999"
                Dim y As String = "-999999"
                Dim x1 As String = "999999"
                Dim y1 As String = "-999999"
                Dim X1n As Double
                Dim Y1n As Double
                Dim X2n As Double
                Dim Y2n As Double
                ' Cancelling any of the four prompts skips only this section, and the loop moves
                ' on to the next selected row.
                If MITEVEX.Util.StrInputBox("Umax", x, True, False, "", False, False, False, False) = True Then
                    If MITEVEX.Util.StrInputBox("Umin", y, True, False, "", False, False, False, False) = True Then
                        If MITEVEX.Util.StrInputBox("Vmax", x1, True, False, "", False, False, False, False) = True Then
                            If MITEVEX.Util.StrInputBox("Vmin", y1, True, False, "", False, False, False, False) = True Then
                                X1n = x.A_Double(False)
                                Y1n = y.A_Double(False)
                                X2n = x1.A_Double(False)
                                Y2n = y1.A_Double(False)
                                Dim SecAux As ClSeccion
                                If SoloHormigon Then
                                    SecAux = ColSecc(Pos).RecortarSeccionSoloHormigon( _
                                         X1n, Y1n, X2n, Y2n, 0)
                                Else
                                    SecAux = ColSecc(Pos).RecortarSeccion( _
                                         X1n, Y1n, X2n, Y2n)
                                End If
                                ' The cut result is appended, so the list gains one row per
                                ' section processed.
                                ColSecc.Add(SecAux)
                            End If
                        End If
                    End If
                End If
            Next
            ColSecc.LV_RellenaLista(LVSecc) 'Lista
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Function
    Private Sub GenerarSeccionRecortadaHormigonMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerarSeccionRecortadaHormigonMenuItem.Click
        RecortarSeleccion(True)
    End Sub
    Private Sub EsfuerzosUltimosMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EsfuerzosUltimosMenuItem.Click
        Try
            If LVSecc.SelectedItems.Count > 0 Then
                Dim Pos As Integer = LVSecc.SelectedItems.Item(0).Text.A_Integer(False)
                Dim Tensiones As Boolean = False
                ' Tensiones is True when the force unit is "T", compared without regard to case.
                If ColSecc.UdFzaDiagrama.ToUpper = "T" Then Tensiones = True
                ' A missing material only triggers a warning; the screen below still opens.
                If ColSecc(Pos).Material Is Nothing Then
                    MsgBox("No se ha definido el material de homogeneización " & _
                           "de la sección")
                End If
                ' Opens the normal-stress screen with the shared materials and a Definitiva
                ' situation, then refreshes the list in case results changed.
                ColSecc(Pos).PantallaSolicitacionesNormales(ColSecc.Materiales, Nothing, BelreMex.EHE08.TiposSituacion.Definitiva, Tensiones, "", "", "", "")
                ColSecc.LV_RellenaLista(LVSecc) 'Lista
            Else
                MITEVEX.Util.DarMensaje("Seleccione sección")
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub DefinirEsfuerzosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefinirEsfuerzosToolStripMenuItem.Click
        Try
            If LVSecc.SelectedItems.Count > 0 Then
                Dim Pos As Integer = LVSecc.SelectedItems.Item(0).Text.A_Integer(False)
                ' Opens the loads screen for the first selected section only; the list is not
                ' refreshed afterwards.
                ColSecc(Pos).PantallaEsfuerzos()
            Else
                MITEVEX.Util.DarMensaje("Seleccione sección")
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
    Private Sub CalculoElasticoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculoElasticoMenuItem.Click
        Try
            If LVSecc.SelectedItems.Count > 0 Then
                Dim Pos As Integer = LVSecc.SelectedItems.Item(0).Text.A_Integer(False)
                ' Elastic calculation screen for the first selected section; like the loads
                ' screen, no list refresh follows.
                ColSecc(Pos).PantallaCalculoElastico()
            Else
                MITEVEX.Util.DarMensaje("Seleccione sección")
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub
End Class
