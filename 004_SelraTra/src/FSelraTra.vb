''' <summary>
''' Runs a text editor window around the RTB control that opens, edits, saves, searches, formats and
''' prints plain-text or RTF documents. A dirty flag set on every text change is checked by
''' ComprobarCambios before anything discards the content (new, open, close), and that check may
''' save through GuardarArchivo. Page breaks live in the text as form feeds or RTF page control
''' words and are swapped for visible "&lt;PAGE&gt;" lines whenever the view option is on; saving
''' and printing convert them back first and restore them afterwards. Printing copies the header,
''' footer, logo and frame properties onto RTB at BeginPrint and lets RTB.Print advance a character
''' offset page by page, drawing any images queued for each page number.
''' </summary>
Public Class FSelraTra

    ''' <summary>
    ''' Dirty flag: set by RTB_TextChanged, cleared after a load or save, and read by
    ''' ComprobarCambios to decide whether to ask before discarding text.
    ''' </summary>
    Private _hayCambios As Boolean
    ''' <summary>
    ''' Path of the current document; empty means untitled, so a plain save falls through to the
    ''' Save As dialog.
    ''' </summary>
    Private _nombreArchivo As String
    ''' <summary>
    ''' Stream type used by LoadFile and by the save branch; CambiarTipo keeps it in step with the
    ''' toolbar label and the visible formatting buttons.
    ''' </summary>
    Private _tipoArchivo As RichTextBoxStreamType = RichTextBoxStreamType.RichText
    ''' <summary>
    ''' Page counter for the current print job, reset in BeginPrint and matched against
    ''' DefImagenes.Pagina in PrintPage.
    ''' </summary>
    Private _numeroPagina As Integer
    Private _pSettings As Printing.PrinterSettings           'Configuración de impresora
    ''' <summary>
    ''' Makes the focus and caret move in the Activated handler happen only on the first activation,
    ''' not each time the window regains focus.
    ''' </summary>
    Private _formActivado As Boolean

    Private Sub FSelraTra_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' The flag is set before the focus call so a re-entrant activation cannot repeat the
            ' work; the Home key then puts the caret on the first line of a preloaded document.
            If Not _formActivado Then
                _formActivado = True
                RTB.Focus()
                If RTB.Text <> "" Then SendKeys.Send("{HOME}")
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub FSelraTra_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' ComprobarCambios returns False when the user cancels or a save fails, and cancelling
            ' the close keeps the unsaved text on screen.
            If (Not ComprobarCambios()) Then
                e.Cancel = True
            Else
                ' Both forms of the final text are stored so a caller can read them from the
                ' properties after the window has closed.
                Me.UltimoTextoTXT = Me.RTB.Text
                Me.UltimoTextoRTF = Me.RTB.Rtf
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub FSelraTra_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Margins are in hundredths of an inch, so the bottom margin of 60 is 0.6 inch; these
            ' settings are copied onto the print document at every BeginPrint.
            Me._pSettings = New System.Drawing.Printing.PrinterSettings
            With Me._pSettings.DefaultPageSettings
                .Margins.Bottom = 60
                .Margins.Left = 100
                .Margins.Top = 70
                .Margins.Right = 50
            End With
            Me.TSB_Imprimir.ToolTipText = Me._pSettings.PrinterName

            'Añadir fuentes
            Dim IF1 As New System.Drawing.Text.InstalledFontCollection

            Dim Fuentesinstaladas As FontFamily() = IF1.Families

            Dim pos As Integer = -1
            Dim c As Integer = 0
            ' Records the list position of Courier New while filling the combo, so it is
            ' preselected only when that font is installed; otherwise no font is selected.
            For Each fF As FontFamily In Fuentesinstaladas
                Me.CoFuente.Items.Add(fF.Name)
                If fF.Name = "Courier New" Then pos = c
                c += 1
            Next
            ' Setting SelectedIndex raises SelectedIndexChanged and so AplicarFuente; the size
            ' combo is still empty at that point, so AplicarFuente falls back to size 8.
            If pos >= 0 Then Me.CoFuente.SelectedIndex = pos
            Me.RTB.Font = New Font("Courier New", 8, FontStyle.Regular)

            ' Format with an empty format string gives the plain number, so the list holds "7",
            ' "8" and so on; index 1 selects "8", matching the 8-point font just set on RTB.
            Me.CoTamaFuente.Items.Add(Format(7, ""))
            Me.CoTamaFuente.Items.Add(Format(8, ""))
            Me.CoTamaFuente.Items.Add(Format(9, ""))
            Me.CoTamaFuente.Items.Add(Format(10, ""))
            Me.CoTamaFuente.Items.Add(Format(11, ""))
            Me.CoTamaFuente.Items.Add(Format(12, ""))
            Me.CoTamaFuente.Items.Add(Format(13, ""))
            Me.CoTamaFuente.Items.Add(Format(14, ""))
            Me.CoTamaFuente.Items.Add(Format(16, ""))
            Me.CoTamaFuente.Items.Add(Format(18, ""))
            Me.CoTamaFuente.Items.Add(Format(20, ""))
            Me.CoTamaFuente.SelectedIndex = 1

            ' A document path given by the caller before the form is shown is opened as soon as it
            ' loads.
            If Me.nombreArchivoInicial <> "" Then ArchivoAbrir(Me.nombreArchivoInicial)

        Catch ex As Exception

        End Try
    End Sub


    Private Sub AcercaDeMenuItem_Click(sender As Object, e As EventArgs) Handles AcercaDeMenuItem.Click
        Try
            Dim str As String
            str = "SelraTra"
            str = str & vbCrLf & "Versión: " + Application.ProductVersion
            str = str + vbCrLf + vbCrLf + "Example Software"
            str = str + vbCrLf + "www.examplesoftware.example"
            str = str + vbCrLf + "info@examplesoftware.example"

            str = str & vbCrLf
            str = str & vbCrLf & "Nombre de PC: " & Environment.MachineName
            str = str & vbCrLf & "Usuario del PC: " & Environment.UserName
            str = str & vbCrLf & "Dominio actual: " & Environment.UserDomainName
            str = str & vbCrLf & "Sistema operativo: " & CStr(Environment.OSVersion.Platform) & " - " & CStr(Environment.OSVersion.Version.Major) & "." & CStr(Environment.OSVersion.Version.Minor) & "." & CStr(Environment.OSVersion.Version.Revision)
            str = str & vbCrLf & "Ruta del sistema: " & Environment.GetFolderPath(Environment.SpecialFolder.System)
            str = str & vbCrLf & "Ruta de programas: " & Environment.GetFolderPath(Environment.SpecialFolder.Programs)
            ' The timestamp divided by the frequency gives seconds of the system's high-resolution
            ' counter.
            str = str & vbCrLf & "Tiempo desde inicio del sistema: " & CStr(Stopwatch.GetTimestamp() / Stopwatch.Frequency) & " segundos"
            str = str & vbCrLf & "Ultima fecha ejecución PC: " & Format(EVROLIN.Sistema.ultimaFechaPC, "dd/MM/yyyy HH:mm:ss")

            MsgBox(str)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub AyudaMenuItem_Click(sender As Object, e As EventArgs) Handles AyudaMenuItem.Click
        Try
            Dim rutaAyuda As String

            ' The help PDF is looked for next to the executable; when it is missing the full path
            ' is shown so the user can see where it was expected.
            rutaAyuda = My.Application.Info.DirectoryPath & "\SelraTra.pdf"
            If System.IO.File.Exists(rutaAyuda) Then
                MITEVEX.Sistema.EjecutarArchivo(rutaAyuda, "", "", ProcessWindowStyle.Normal, "open", 0)
            Else
                MsgBox("Archivo no encontrado" + vbNewLine + rutaAyuda)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub Boton_MouseLeave(sender As Object)
        Try
            ' The sender must be a Button; any other control makes the assignment fail and the
            ' exception is swallowed.
            Dim Boton As System.Windows.Forms.Button = sender
            Boton.ForeColor = Color.FromKnownColor(KnownColor.Control)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Boton_MouseEnter(sender As Object)
        Try
            Dim Boton As System.Windows.Forms.Button = sender

            Boton.ForeColor = Color.FromKnownColor(KnownColor.DarkBlue)
        Catch ex As Exception
        End Try
    End Sub

    ' Crea un archivo nuevo
    Private Function ArchivoNuevo() As Boolean
        Try
            ' Clears the editor only when ComprobarCambios allows it; otherwise the function ends
            ' without a Return and yields the Boolean default False.
            If ComprobarCambios() Then
                RTB.Clear()
                Me._nombreArchivo = ""
                Me.Text = "SelraTra"
                ' Clear raises TextChanged, so the dirty flag is reset after it, not before.
                _hayCambios = False
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Loads a path that must already exist, choosing the stream type from the extension; returns
    ''' False, the Boolean default, when the file is missing or loading throws.
    ''' </summary>
    Private Function AbrirArchivo(ByVal Archivo As String) As Boolean
        Try
            If System.IO.File.Exists(Archivo) Then

                'chequeamos si se trata de un archivo RTF o normal
                If UCase(Archivo).EndsWith(".RTF") Then
                    CambiarTipo("RTF")
                Else
                    CambiarTipo("TXT")
                End If

                Me.RTB.LoadFile(Archivo, _tipoArchivo)

                ' Freshly loaded text holds real page breaks, so the visible markers are put back
                ' when the view option is on.
                If Me.VerSaltosDePaginaMenuItem.Checked Then VisualizarSaltosDePagina(True)

                _nombreArchivo = Archivo
                Me.Text = "SelraTra: " & _nombreArchivo
                ' LoadFile raises TextChanged, so the flag must be cleared after loading or every
                ' opened file would count as modified.
                _hayCambios = False
                Return True
            Else
                MsgBox("No se encontró el archivo:" + vbNewLine + Archivo)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Public entry for opening: with no path it shows an Open dialog, and a cancelled dialog gives
    ''' an empty FileName, so nothing is opened and False is returned.
    ''' </summary>
    Public Function ArchivoAbrir(Optional Archivo As String = "") As Boolean
        Try
            If Me.ComprobarCambios Then
                If Archivo = "" Then
                    Dim ofd As New OpenFileDialog

                    ofd.ShowDialog()
                    Archivo = ofd.FileName
                End If
                If Archivo <> "" Then Return AbrirArchivo(Archivo)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Writes the content to Archivo, or asks for a path when Archivo is empty; returns True only
    ''' when a file was written, which is what lets ComprobarCambios allow the pending action.
    ''' </summary>
    Private Function GuardarArchivo(ByVal Archivo As String) As Boolean
        Try

            If Archivo = "" Then
                Dim ofd As New SaveFileDialog

                ' The Save As filter follows the current stream type, so a plain-text document is
                ' offered *.txt and a rich one *.rtf.
                Select Case _tipoArchivo
                    Case RichTextBoxStreamType.PlainText
                        ofd.Filter = "*.txt|*.txt"
                    Case Else
                        ofd.Filter = "*.rtf|*.rtf"
                End Select

                ofd.ShowDialog()


                Archivo = ofd.FileName
            End If

            If Archivo <> "" Then
                ' Visible "<PAGE>" markers are turned back into form feeds before writing, so the
                ' file holds real page breaks, and restored right after the write.
                If Me.VerSaltosDePaginaMenuItem.Checked Then VisualizarSaltosDePagina(False)
                ' Mono graba el texto en ASCII ("?" por "Ó") y el RTF con lo que pasa de 255 ilegible: se graban el texto de la
                ' caja en la codificación con que LoadFile lo lee y el RTF de ClRtb
                If _tipoArchivo = RichTextBoxStreamType.PlainText Then
                    System.IO.File.WriteAllText(Archivo, Me.RTB.Text, System.Text.Encoding.Default)
                Else
                    System.IO.File.WriteAllText(Archivo, Me.RTB.Rtf)
                End If
                If Me.VerSaltosDePaginaMenuItem.Checked Then VisualizarSaltosDePagina(True)

                _nombreArchivo = Archivo
                Me.Text = "SelraTra: " & _nombreArchivo
                _hayCambios = False
                Return True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Swaps page breaks in the RTF source between their real form and a visible "&lt;PAGE&gt;"
    ''' line, in both directions; each Rtf assignment raises TextChanged, so callers that must keep
    ''' the dirty flag save and restore it around the call.
    ''' </summary>
    Private Function VisualizarSaltosDePagina(Visualizar As Boolean) As Boolean
        Try
            If Visualizar Then
                ' Both the form feed character and the \page control word are turned into a new
                ' line holding "<PAGE>", so breaks from pasted text and from RTF files show the
                ' same way.
                Me.RTB.Rtf = Me.RTB.Rtf.Replace(ControlChars.FormFeed, vbCrLf & "<PAGE>")
                Me.RTB.Rtf = Me.RTB.Rtf.Replace("\page", vbCrLf + "<PAGE>")
            Else
                ' The "<PAGE>" marker with its preceding line break is replaced first, so the
                ' break added when it was shown is removed too; the second replace catches markers
                ' that have no break before them.
                Me.RTB.Rtf = Me.RTB.Rtf.Replace(vbCrLf & "<PAGE>", ControlChars.FormFeed)
                Me.RTB.Rtf = Me.RTB.Rtf.Replace("<PAGE>", ControlChars.FormFeed)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Returns True when it is fine to discard the current text: nothing changed, the user chose
    ''' No, or the chosen save succeeded. Cancel, a failed or cancelled save, or an exception return
    ''' False.
    ''' </summary>
    Private Function ComprobarCambios() As Boolean
        Try

            If _hayCambios Then
                Select Case MsgBox("¿Desea grabar los cambios?", vbYesNoCancel)
                    Case MsgBoxResult.Yes
                        ' With an untitled document _nombreArchivo is empty, so this opens the
                        ' Save As dialog, and cancelling that dialog blocks the pending action.
                        Return GuardarArchivo(_nombreArchivo)
                    Case MsgBoxResult.No
                        Return True
                    Case MsgBoxResult.Cancel
                        Return False
                End Select
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub TXTMenuItem_Click(sender As Object, e As EventArgs) Handles TXTMenuItem.Click
        CambiarTipo("TXT")
    End Sub

    Private Sub RTFMenuItem_Click(sender As Object, e As EventArgs) Handles RTFMenuItem.Click
        CambiarTipo("RTF")
    End Sub

    ''' <summary>
    ''' Switches between "TXT" and "RTF", in any letter case, changing only the stream type and the
    ''' toolbar, not the text already in the editor; any other value shows a message and leaves
    ''' everything unchanged.
    ''' </summary>
    Public Function CambiarTipo(Tipo As String) As Boolean
        Try
            Select Case Tipo.ToUpper
                Case "TXT"
                Case "RTF"
                Case Else
                    MsgBox("Tipo de archivo incorrecto: " + Tipo)
                    Exit Function
            End Select


            ' The label shows Tipo exactly as passed, so "rtf" and "RTF" can show differently even
            ' though they select the same type.
            Me.TSB_TipoArchivo.Text = Tipo
            Dim rtf As Boolean
            Select Case Tipo.ToUpper
                Case "TXT"
                    _tipoArchivo = RichTextBoxStreamType.PlainText
                    rtf = False

                Case "RTF"
                    _tipoArchivo = RichTextBoxStreamType.RichText
                    rtf = True
            End Select

            ' Formatting buttons and image insertion are shown only for RTF, since plain text
            ' cannot store per-selection styles or pictures.
            Me.TSB_Negrita.Visible = rtf
            Me.TSB_Cursiva.Visible = rtf
            Me.TSB_FontColor.Visible = rtf
            Me.TSB_Subrayada.Visible = rtf

            Me.TSB_AlinDerecha.Visible = rtf
            Me.TSB_AlinCentro.Visible = rtf
            Me.TSB_AlinIzquierda.Visible = rtf

            Me.InsertarImagenMenuItem.Visible = rtf

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub NuevoMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoMenuItem.Click, TSB_Nuevo.Click
        ArchivoNuevo()
    End Sub


    ''' <summary>
    ''' Every change sets the flag, including changes made by code, which is why load, save, new and
    ''' print reset or restore it afterwards.
    ''' </summary>
    Private Sub RTB_TextChanged(sender As Object, e As EventArgs) Handles RTB.TextChanged
        _hayCambios = True
    End Sub

    Private Sub AbrirMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirMenuItem.Click, TSB_Abrir.Click
        ArchivoAbrir("")
    End Sub

    Private Sub GuardarMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarMenuItem.Click, TSB_Grabar.Click
        Try
            GuardarArchivo(_nombreArchivo)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub GuardarComoMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarComoMenuItem.Click
        GuardarArchivo("")
    End Sub

    Private Sub CerrarMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarMenuItem.Click
        Me.Close()
    End Sub

    Private Sub DeshacerMenuItem_Click(sender As Object, e As EventArgs) Handles DeshacerMenuItem.Click, TSB_Deshacer.Click
        Try
            If RTB.CanUndo Then RTB.Undo()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub RehacerMenuItem_Click(sender As Object, e As EventArgs) Handles RehacerMenuItem.Click, TSB_Rehacer.Click
        Try
            If RTB.CanRedo Then RTB.Redo()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub CortarMenuItem_Click(sender As Object, e As EventArgs) Handles CortarMenuItem.Click, TSB_Cortar.Click
        RTBCortar()
    End Sub

    Private Function RTBCortar() As Boolean
        Try
            RTB.Cut()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    Private Sub CopiarMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarMenuItem.Click, TSB_Copiar.Click
        RTBCopiar()
    End Sub

    Private Function RTBCopiar() As Boolean
        Try
            RTB.Copy()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    Private Function RTBPegar() As Boolean
        Try
            RTB.Paste()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub PegarMenuItem_Click(sender As Object, e As EventArgs) Handles PegarMenuItem.Click, TSB_Pegar.Click
        RTBPegar()
    End Sub

    Private Sub SeleccionarTodoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripMenuItem.Click
        Try
            RTB.SelectAll()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TSB_Deshacer_MouseEnter(sender As Object, e As EventArgs) Handles TSB_Deshacer.MouseEnter
        Try
            Dim AccDeshacer As String = RTB.UndoActionName
            If AccDeshacer <> "" Then AccDeshacer = "Deshacer: " & AccDeshacer
            Me.TSB_Deshacer.ToolTipText = AccDeshacer
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_Rehacer_MouseEnter(sender As Object, e As EventArgs) Handles TSB_Rehacer.MouseEnter
        Try
            Dim AccRehacer As String = RTB.RedoActionName
            If AccRehacer <> "" Then AccRehacer = "Rehacer: " & AccRehacer
            Me.TSB_Rehacer.ToolTipText = AccRehacer
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+Enter pastes a visible page-break marker at the caret, the same text as the Insert Page
    ''' Break menu entry.
    ''' </summary>
    Private Sub RTB_KeyDown(sender As Object, e As KeyEventArgs) Handles RTB.KeyDown
        Try
            If e.Control Then
                If e.KeyCode = Keys.Enter Then
                    ' Going through the clipboard and Paste replaces the current selection with
                    ' the marker and leaves the clipboard holding that marker.
                    Clipboard.SetDataObject(vbCrLf & "<PAGE>")
                    RTB.Paste()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Joins every NLineas consecutive lines into one line with no separator between them; for
    ''' example "a", "b", "c" with NLineas 2 gives "ab" then "c". Formatting is lost, since the
    ''' result is written back through Text.
    ''' </summary>
    Private Function UnirLineas(NLineas As Integer) As Boolean
        Try
            Dim TLineas, Texto, TMp As String
            Dim pos, rpos, lCont As Integer

            TLineas = ""
            TMp = ""

            Texto = RTB.Text
            Do
                ' InStr is 1-based, so pos is the position of the first character of the line
                ' break; when no CR LF is found, a bare LF is tried and rpos records the break
                ' length, 2 or 1.
                pos = InStr(Texto, vbCrLf, CompareMethod.Binary)
                rpos = 2
                If pos = 0 Then
                    pos = InStr(Texto, vbLf, CompareMethod.Binary)
                    rpos = 1
                End If

                If pos = 0 Then
                    TMp = TMp + Texto
                    Texto = ""
                Else
                    ' Substring(0, pos - 1) takes the characters before the break, and
                    ' Substring(pos + rpos - 1) resumes just after it; for "a" LF "b", pos is 2,
                    ' rpos 1, so TMp gets "a" and the rest is "b".
                    TMp = TMp + Texto.Substring(0, pos - 1)
                    Texto = Texto.Substring(pos + rpos - 1)
                End If

                ' Empty lines still count toward the group, so a blank line uses one of the
                ' NLineas slots while adding no characters.
                lCont += 1
                If lCont = NLineas Then
                    If TLineas <> "" Then TLineas = TLineas + vbNewLine
                    TLineas = TLineas + TMp
                    TMp = ""
                    lCont = 0
                End If
                If Texto = "" Then Exit Do
            Loop

            ' A final group shorter than NLineas, such as the lone "c" in the example, is added on
            ' its own line.
            If TMp <> "" Then
                If TLineas <> "" Then TLineas = TLineas + vbNewLine
                TLineas = TLineas + TMp
                TMp = ""
            End If

            RTB.Text = TLineas
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    Private Sub UnirLineasMenuItem_Click(sender As Object, e As EventArgs) Handles UnirLineasMenuItem.Click
        Try
            Dim NLineas As Integer
            Dim Num As String

            Num = InputBox("Nº de líneas a unir:")
            ' Only numbers greater than 1 are accepted; an empty answer from a cancelled input box
            ' is not numeric and also ends as "Cancelado".
            If IsNumeric(Num) Then
                If CInt(Num) > 1 Then
                    NLineas = CInt(Num)
                    UnirLineas(NLineas)

                Else
                    MsgBox("Cancelado")
                End If
            Else
                MsgBox("Cancelado")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub InsertarImagenMenuItem_Click(sender As Object, e As EventArgs) Handles InsertarImagenMenuItem.Click
        RTB.InsertarImagen("")
    End Sub

    Private Sub InsertarSaltoPaginaMenuItem_Click(sender As Object, e As EventArgs) Handles InsertarSaltoPaginaMenuItem.Click
        Try
            Clipboard.SetDataObject(vbCrLf & "<PAGE>")
            RTB.Paste()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BuscarMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarMenuItem.Click
        Try
            Dim txt As String = ""
            Dim pos As Integer

            If MITEVEX.Util.StrInputBox("Texto a buscar", txt, False, False, "", False, False, False, False) Then
                If txt <> "" Then
                    ' Binary comparison makes the search case-sensitive and finds only the first
                    ' occurrence; InStr is 1-based, hence pos - 1 for Select.
                    pos = InStr(RTB.Text, txt, CompareMethod.Binary)
                    If pos = 0 Then
                        MsgBox(txt & " no encontrado")
                    Else
                        RTB.Select(pos - 1, txt.Length)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub CopiarTabMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarTabMenuItem.Click

        Try
            Dim selectedText As String

            ' Turns column-aligned text into tab-separated text for pasting into a spreadsheet:
            ' runs of spaces become one tab and spaces at line starts are dropped.
            selectedText = RTB.SelectedText.Trim
            If selectedText <> "" Then
                ' Replace does not overlap, so four spaces become three and then two; the loop
                ' repeats until no run longer than two spaces is left. A single space between
                ' words is kept.
                While InStr(selectedText, "   ") > 0
                    selectedText = selectedText.Replace("   ", "  ")
                End While
                selectedText = selectedText.Replace(vbLf & "  ", vbLf)
                selectedText = selectedText.Replace(vbLf & " ", vbLf)
                ' Every remaining pair of spaces is now a column gap, so "a    b" ends up as "a",
                ' tab, "b".
                selectedText = selectedText.Replace("  ", vbTab)
                Clipboard.SetDataObject(selectedText)

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub PropiedadesMenuItem_Click(sender As Object, e As EventArgs) Handles PropiedadesMenuItem.Click, TSB_Propiedades.Click
        Try
            Dim pagProp As New FProp
            ' The properties dialog receives this form, so it can read and set the public header,
            ' footer and logo properties used by printing.
            pagProp.StrEd = Me
            pagProp.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ZoomMenuItem_Click(sender As Object, e As EventArgs) Handles Zoom050MenuItem.Click, Zoom075MenuItem.Click, Zoom085MenuItem.Click, Zoom10MenuItem.Click, Zoom1MenuItem.Click, _
        Zoom2MenuItem.Click, Zoom3MenuItem.Click, Zoom5MenuItem.Click

        Try
            ' Every zoom entry shares this handler; the caption of the clicked entry is the zoom
            ' factor, and all checks are cleared so only that entry stays checked.
            Dim m As ToolStripMenuItem = sender
            If Not m Is Nothing Then
                Me.Zoom050MenuItem.Checked = False
                Me.Zoom075MenuItem.Checked = False
                Me.Zoom085MenuItem.Checked = False
                Me.Zoom10MenuItem.Checked = False
                Me.Zoom1MenuItem.Checked = False
                Me.Zoom2MenuItem.Checked = False
                Me.Zoom3MenuItem.Checked = False
                Me.Zoom5MenuItem.Checked = False

                m.Checked = True
                Dim Texto = m.Text
                Dim DecimalCadena As String = EVROLIN.Sistema.SeparadorDecimal
                ' The caption uses a dot, so it is rewritten with the local decimal separator
                ' before IsNumeric and CSng, which parse by culture; with a comma separator "0.5"
                ' becomes "0,5" and gives 0.5.
                If DecimalCadena <> "." Then Texto = Texto.Replace(".", DecimalCadena)

                If IsNumeric(Texto) Then
                    RTB.ZoomFactor = CSng(Texto)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub VerSaltosDePaginaMenuItem_Click(sender As Object, e As EventArgs) Handles VerSaltosDePaginaMenuItem.Click
        ' The check mark is toggled by hand and then drives both the conversion here and the
        ' restore after saving and printing.
        VerSaltosDePaginaMenuItem.Checked = Not Me.VerSaltosDePaginaMenuItem.Checked
        VisualizarSaltosDePagina(VerSaltosDePaginaMenuItem.Checked)
    End Sub


    ''' <summary>
    ''' Appends Linea as a new line, adding a line break only when the editor already has text, so
    ''' the first line has no leading break; with Fuente given, the appended text is selected and
    ''' takes that font.
    ''' </summary>
    Public Function AgregarLinea(Linea As String, Optional Fuente As Font = Nothing) As Boolean
        Try
            If RTB.Text <> "" Then
                Linea = vbCrLf + Linea
            End If

            RTB.AppendText(Linea)
            If Not Fuente Is Nothing Then
                RTB.SelectionStart = RTB.TextLength - Linea.Length
                RTB.SelectionLength = Linea.Length
                RTB.SelectionFont = Fuente
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Puts the image after the existing content on its own line, or at the start when the editor
    ''' is empty.
    ''' </summary>
    Public Function AgregarImagen(Imagen As Bitmap) As Boolean
        Try
            If RTB.Text <> "" Then
                RTB.AppendText(vbCrLf)
            End If

            RTB.InsertarImagen(Imagen)

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Queues an image to be drawn at Punto on print page Pagina instead of inserting it into the
    ''' text; entries start at index 1, leaving index 0 unused, matching the loop in PrintPage.
    ''' </summary>
    Public Function AgregarImagen(Imagen As Bitmap, Pagina As Integer, Punto As Point) As Boolean
        Try
            Dim d As Integer
            If Me.Imagenes Is Nothing Then
                d = 1
                ' The first call creates two slots, 0 and 1, and each later call adds one slot at
                ' the new upper bound.
                ReDim Me.Imagenes(d)
            Else
                d = Me.Imagenes.GetUpperBound(0) + 1
                ReDim Preserve Me.Imagenes(d)
            End If
            Me.Imagenes(d).Imagen = Imagen
            Me.Imagenes(d).Pagina = Pagina
            Me.Imagenes(d).Punto = Punto
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Public Function AgregarTexto(Texto As String) As Boolean
        Try
            RTB.AppendText(Texto)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Path opened automatically when the form loads; empty means start with an empty editor.
    ''' </summary>
    Public Property nombreArchivoInicial As String


    Public Property tituloNombre As String
    Public Property tituloDescripcion As String
    Public Property tituloFecha As String

    Public Property colocarMarco As Boolean 'Si se coloca marco de página o no

    'Pie de página
    Public Property piePaginaDerecha As String
    Public Property PiePaginaIzquierda As String
    Public Property PiePaginaCentro As String

    'Cabecera de página
    Public Property CabeceraPagina As String
    ''' <summary>
    ''' Si coloca o no el logo
    ''' </summary>
    ''' <remarks></remarks>
    Public Property MostrarLogo As Boolean 'Si mostrar o no el logo
    Public Property RutaLogo As String


    ''' <summary>
    ''' Filled when the form closes with permission to discard, so callers can read the final text
    ''' in both plain and RTF form.
    ''' </summary>
    Public Property UltimoTextoTXT As String
    Public Property UltimoTextoRTF As String

    Public Property CabeceraTexto1 As String
    Public Property CabeceraTexto2 As String
    Public Property CabeceraTexto3 As String
    Public Property CabeceraTexto4 As String

    ''' <summary>
    ''' Runs once per print job, for printing and for preview alike: applies the printer settings,
    ''' resets the character offset and page counter, and copies the layout properties onto RTB.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Me.PrintDocument1.PrinterSettings = Me._pSettings
        checkPrint = 0
        _numeroPagina = 0

        Me.RTB.ColocarLogo = Me.MostrarLogo
        Me.RTB.RutaLogo = Me.RutaLogo

        Me.RTB.ColocarMarco = Me.colocarMarco

        Me.RTB.PiePaginaCentro = Me.PiePaginaCentro
        Me.RTB.PiePaginaDerecha = Me.piePaginaDerecha
        Me.RTB.PiePaginaIzquierda = Me.PiePaginaIzquierda

        Me.RTB.TituloNombre = Me.tituloNombre
        Me.RTB.TituloDescripcion = Me.tituloDescripcion
        Me.RTB.TituloFecha = Me.tituloFecha

        Me.RTB.CabeceraPagina = Me.CabeceraPagina
        Me.RTB.RutaLogo = Me.RutaLogo

        Me.RTB.CabeceraTexto1 = Me.CabeceraTexto1
        Me.RTB.CabeceraTexto2 = Me.CabeceraTexto2
        Me.RTB.CabeceraTexto3 = Me.CabeceraTexto3
        Me.RTB.CabeceraTexto4 = Me.CabeceraTexto4

        ' Showing real page breaks rewrites Rtf and raises TextChanged, so the dirty flag is saved
        ' and restored to keep printing from marking the document as modified.
        Dim cambios As Boolean = _hayCambios
        VisualizarSaltosDePagina(False)
        _hayCambios = cambios

    End Sub

    ''' <summary>
    ''' Character offset in RTB where the next page starts; RTB.Print returns the offset reached,
    ''' and printing ends once it reaches TextLength.
    ''' </summary>
    Private checkPrint As Integer

    Public Imagenes() As DefImagenes

    ''' <summary>
    ''' An image to draw at a fixed position on a given print page, kept in Imagenes.
    ''' </summary>
    Public Structure DefImagenes
        Public Punto As Point
        Public Pagina As Integer
        Public Imagen As Bitmap
    End Structure

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Page numbers start at 1 because the counter is reset to 0 in BeginPrint and increased
        ' before each page is drawn.
        _numeroPagina += 1
        checkPrint = RTB.Print(checkPrint, RTB.TextLength, e, True, _numeroPagina)
        If Not Me.Imagenes Is Nothing Then

            ' Starts at 1 because slot 0 of Imagenes is never filled by AgregarImagen.
            For i = 1 To Me.Imagenes.GetUpperBound(0)
                If Me.Imagenes(i).Pagina = _numeroPagina Then
                    e.Graphics.DrawImage(Me.Imagenes(i).Imagen, Me.Imagenes(i).Punto)
                End If
            Next
        End If
        ' More pages are requested while text is left; after the last page the "<PAGE>" markers
        ' are shown again if the view option is on, keeping the dirty flag as it was.
        If Me.checkPrint < RTB.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            Dim cambios As Boolean = _hayCambios
            VisualizarSaltosDePagina(Me.VerSaltosDePaginaMenuItem.Checked)
            _hayCambios = cambios
        End If
    End Sub


    Private Sub btnPageSetup_Click(sender As Object, e As EventArgs) Handles ConfigurarPaginaMenuItem.Click
        MITEVEX.Impresora.PrepararPagina(Me._pSettings)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles ImprimirMenuItem.Click, TSB_Imprimir.Click
        ' Print raises BeginPrint and PrintPage, which take care of the page-break conversion and
        ' page numbering.
        Me.PrintDocument1.Print()
    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles VistaPreviaMenuItem.Click, TSB_VistaPrevia.Click
        Try
            Dim print As New PrintPreviewDialog
            ' Mono deja en el documento el controlador de la vista previa: se repone para que Imprimir salga por la impresora
            Dim controlador = PrintDocument1.PrintController
            print.WindowState = FormWindowState.Maximized
            print.Document = PrintDocument1
            print.ShowDialog()
            ' Putting back the saved print controller after preview makes a later Print go to the
            ' printer.
            PrintDocument1.PrintController = controlador
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ImpresoraMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresoraMenuItem.Click
        Try
            MITEVEX.Impresora.Mostrar(Me._pSettings)
            ' The print button's tooltip shows the chosen printer, matching what the form sets
            ' when it loads.
            Me.TSB_Imprimir.ToolTipText = Me._pSettings.PrinterName
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CoTamaFuente_KeyDown(sender As Object, e As KeyEventArgs) Handles CoTamaFuente.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Handled stops the Enter key from going further, so typing a size that is not in
                ' the list and pressing Enter applies it.
                e.Handled = True
                AplicarFuente()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CoTamaFuente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTamaFuente.SelectedIndexChanged
        AplicarFuente()
    End Sub

    Private Sub CoFuente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoFuente.SelectedIndexChanged
        AplicarFuente()
    End Sub

    ''' <summary>
    ''' Applies the font name, size and toggles from the toolbar: to the whole control for plain
    ''' text, or to the current selection and paragraph for RTF.
    ''' </summary>
    Private Function AplicarFuente() As Boolean
        Try
            ' While RTB_SelectionChanged copies the selection's format into the toolbar, the
            ' combos and buttons raise their own events; this guard stops those events from
            ' writing the format back.
            If _AplicandoFuente Then Return True

            Dim Tama As Single
            If IsNumeric(Me.CoTamaFuente.Text) Then Tama = CSng(Me.CoTamaFuente.Text)
            ' A size that is empty, not numeric, zero or negative falls back to 8 points.
            If Tama <= 0 Then Tama = 8

            Dim Estilo As System.Drawing.FontStyle

            If Me._tipoArchivo = RichTextBoxStreamType.PlainText Then
                RTB.Font = New Font(Me.CoFuente.Text, Tama)
            Else
                'Más lento
                If Me.TSB_Negrita.Checked Then Estilo = FontStyle.Bold Else Estilo = FontStyle.Regular
                If Me.TSB_Cursiva.Checked Then Estilo = Estilo Or FontStyle.Italic
                If Me.TSB_Subrayada.Checked Then Estilo = Estilo Or FontStyle.Underline
                RTB.SelectionFont = New Font(Me.CoFuente.Text, Tama, Estilo)

                ' Only one alignment button is expected to be checked; when none is, the paragraph
                ' alignment is left as it was.
                If Me.TSB_AlinIzquierda.Checked Then RTB.SelectionAlignment = HorizontalAlignment.Left _
                Else If Me.TSB_AlinCentro.Checked Then RTB.SelectionAlignment = HorizontalAlignment.Center _
                Else If Me.TSB_AlinDerecha.Checked Then RTB.SelectionAlignment = HorizontalAlignment.Right

                RTB.SelectionBullet = Me.TSB_Lista.Checked

            End If
            Return True
        Catch ex As Exception
            Return Nothing
        End Try
    End Function



    Private Sub TSB_Negrita_Click(sender As Object, e As EventArgs) Handles TSB_Negrita.Click, TSB_Cursiva.Click
        AplicarFuente()
    End Sub


    Private _AplicandoFuente As Boolean
    ''' <summary>
    ''' Shows the format of the selection on the toolbar so the buttons reflect the text under the
    ''' caret.
    ''' </summary>
    Private Sub RTB_SelectionChanged(sender As Object, e As EventArgs) Handles RTB.SelectionChanged
        Try
            Me._AplicandoFuente = True
            ' SelectionFont can be Nothing when the selection mixes fonts; the resulting exception
            ' is swallowed and the Finally block still clears the guard.
            With RTB.SelectionFont
                Me.TSB_Negrita.Checked = .Bold
                Me.TSB_Cursiva.Checked = .Italic
                Me.TSB_Subrayada.Checked = .Underline

                Me.CoFuente.Text = .FontFamily.Name
                Me.CoTamaFuente.Text = .Size.ToString

                Me.TSB_AlinIzquierda.Checked = False
                Me.TSB_AlinCentro.Checked = False
                Me.TSB_AlinDerecha.Checked = False

                Select Case RTB.SelectionAlignment
                    Case HorizontalAlignment.Left
                        Me.TSB_AlinIzquierda.Checked = True
                    Case HorizontalAlignment.Center
                        Me.TSB_AlinCentro.Checked = True
                    Case HorizontalAlignment.Right
                        Me.TSB_AlinDerecha.Checked = True
                End Select

                Me.TSB_Lista.Checked = RTB.SelectionBullet
            End With
        Catch ex As Exception
        Finally
            ' Clearing the guard in Finally means a failed read cannot leave AplicarFuente turned
            ' off for good.
            Me._AplicandoFuente = False
        End Try

    End Sub

    Private Sub TSB_FontColor_Click(sender As Object, e As EventArgs) Handles TSB_FontColor.Click
        Try
            Dim frm As New ColorDialog
            Dim oColor As Color
            If frm.ShowDialog = DialogResult.OK Then
                oColor = frm.Color
                Me.RTB.SelectionColor = oColor
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ReemplazarMenuItem_Click(sender As Object, e As EventArgs) Handles ReemplazarMenuItem.Click
        Try
            Dim formReemplazar As New FReemplazar
            If formReemplazar.ShowDialog = DialogResult.OK Then
                If formReemplazar.z_Ini <> "" Then
                    ' The search is case-sensitive and starts from the beginning of the text; each
                    ' match is replaced by setting SelectedText, which keeps the surrounding
                    ' formatting.
                    Dim pos As Integer = RTB.Find(formReemplazar.z_Ini, 0, RichTextBoxFinds.MatchCase)
                    While pos >= 0
                        RTB.Select(pos, formReemplazar.z_Ini.Length)
                        RTB.SelectedText = formReemplazar.z_Fin
                        ' The next search starts after the text just inserted, so a replacement
                        ' that contains the searched text is not matched again; replacing "a" with
                        ' "aa" in "a" gives "aa", not an endless loop.
                        pos = RTB.Find(formReemplazar.z_Ini, pos + formReemplazar.z_Fin.Length, RichTextBoxFinds.MatchCase)
                    End While
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ExportarHtmlMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarHTMLMenuItem.Click
        Try
            Dim rutaArchivo = MITEVEX.Util.FormGuardarArchivo("Archivo HTML", "", "Archivo HTML|*.html")
            If rutaArchivo <> "" Then
                ' An existing file is never overwritten; the user must pick a new name.
                If System.IO.File.Exists(rutaArchivo) Then
                    MsgBox("Ya existe el archivo " & rutaArchivo)
                Else
                    Dim x As New RTFtoHTML
                    x.rtf = RTB.Rtf
                    EVROLIN.Sistema.Archivo.GrabarTexto(rutaArchivo, x.html, False, Nothing)
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' The three alignment buttons act as a group: each one clears the other two before the
    ''' alignment is applied.
    ''' </summary>
    Private Sub TSB_AlinIzquierda_Click(sender As Object, e As EventArgs) Handles TSB_AlinIzquierda.Click
        Me.TSB_AlinDerecha.Checked = False
        Me.TSB_AlinCentro.Checked = False
        Me.TSB_AlinIzquierda.Checked = True
        AplicarFuente()
    End Sub

    Private Sub TSB_AlinCentro_Click(sender As Object, e As EventArgs) Handles TSB_AlinCentro.Click
        Me.TSB_AlinDerecha.Checked = False
        Me.TSB_AlinIzquierda.Checked = False
        Me.TSB_AlinCentro.Checked = True
        AplicarFuente()
    End Sub

    Private Sub TSB_AlinDerecha_Click(sender As Object, e As EventArgs) Handles TSB_AlinDerecha.Click
        Me.TSB_AlinIzquierda.Checked = False
        Me.TSB_AlinCentro.Checked = False
        Me.TSB_AlinDerecha.Checked = True
        AplicarFuente()
    End Sub

    Private Sub TSB_Lista_Click(sender As Object, e As EventArgs) Handles TSB_Lista.Click
        AplicarFuente()
    End Sub

    Private Sub TSB_Subrayada_Click(sender As Object, e As System.EventArgs) Handles TSB_Subrayada.Click
        AplicarFuente()
    End Sub

    Private Sub EliminarMenuItem_Click(sender As Object, e As EventArgs) Handles EliminarMenuItem.Click
        Try
            RTB.Focus()
            ' The Delete key is sent to the focused editor so the deletion goes through the
            ' control's own handling and undo.
            SendKeys.Send("{DEL}")
        Catch ex As Exception
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()

        ' Runs after InitializeComponent so the form and its controls exist when these calls use
        ' them.
        MITEVEX.Form.Posicion.generarEventosMantenerPosicion(Me)
        MITEVEX.Form.AmpliarSystemMenu(Me)
    End Sub
End Class
