' Shared helpers for a Windows Forms and DevExpress desktop application. They cover modal dialogs
' for text, dates, PIN, e-mail and file paths, error reporting with DevExpress alert pop-ups, and
' an in-place preview of a file or URL inside a container control. Nearly every helper wraps its
' work in Try/Catch and sends failures to MostrarError, whose behaviour depends on the shared flag
' lanzarExcepcion; with that flag set, errors escape instead of being shown. The preview path runs
' through MostrarArchivo, which picks a viewer by URL or extension and reuses the first matching
' child of the container through the Dime* helpers, creating and docking one only when none
' exists. The nested Imagen class maps an icon enum to embedded 16x16 bitmap resources.
Imports System.IO
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Alerter

Public Class Util
    ''' <summary>
    ''' Process-wide switch read by MostrarError and DarAlerta(ex). When True they rethrow the
    ''' exception through ExceptionDispatchInfo, keeping its original stack trace, instead of
    ''' showing a window. Because the Catch blocks in this class call MostrarError, setting the flag
    ''' makes those helpers propagate the error rather than return False, Nothing or an empty
    ''' string.
    ''' </summary>
    Public Shared lanzarExcepcion As Boolean = False

    'Muestra una pantallita para introducir los códigos EAN
    Public Shared Function WinPantallaCodigosEan() As Boolean
        ' Returns True once the EAN dialog closes, whichever way it was closed. It returns False
        ' only if creating or showing the form throws.
        Try
            Dim winCodigosEan As New MITEVEX.FCodigosEan
            winCodigosEan.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Asks the user for one value and writes it back into respuesta only on OK, so the return
    ''' value tells whether it was accepted. Date questions go to the date-picker form and
    ''' everything else to the generic input box, configured from the optional flags. The mouse
    ''' cursor is forced to the default arrow while the dialog is open and is restored on both the
    ''' OK and the cancel exit.
    ''' </summary>
    Public Shared Function StrInputBox(pregunta As String, ByRef respuesta As String, Optional esNumerico As Boolean = False, Optional esFecha As Boolean = False, Optional titulo As String = "", Optional sePuedeAceptarEnBlanco As Boolean = False, Optional multiLinea As Boolean = False,
Optional mostrarBotones As Boolean = False, Optional esPassword As Boolean = False) As Boolean
        Try
            Dim ratonAnterior As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
            Cursor.Current = Cursors.Default 'para que el ratón no se quede convertido en un reloj de arena
            If esFecha Then
                Dim sFecha As String = ""
                ' A starting value that IsDate rejects is dropped, so the picker opens empty. For
                ' example, respuesta "abc" is passed as "", while a valid date string is passed
                ' through unchanged.
                If IsDate(respuesta) Then sFecha = respuesta
                Using winFrc As New MITEVEX.FrmPreguntarFecha(pregunta, sFecha)
                If winFrc.ShowDialog() = DialogResult.OK Then
                    ' The chosen date comes back as the text of the picker's LFecha label.
                    respuesta = winFrc.LFecha.Text
                    Cursor.Current = ratonAnterior
                    Return True
                Else
                    Cursor.Current = ratonAnterior
                    Return False
                End If
                End Using
            Else
                Using winInputBox As New MITEVEX.XF_Inputbox
                winInputBox.EsNumerico = esNumerico
                winInputBox.EsFecha = esFecha
                winInputBox.VerBotones = mostrarBotones
                winInputBox.Pregunta = pregunta
                winInputBox.Titulo = titulo
                winInputBox.Respuesta = respuesta
                winInputBox.SePuedeAceptarEnBlanco = sePuedeAceptarEnBlanco
                winInputBox.Multilinea = multiLinea
                If esPassword Then
                    ' Masks typed characters with this symbol when a password is requested.
                    winInputBox.TRespuesta.PasswordChar = "¥"c
                End If
                If winInputBox.ShowDialog = DialogResult.OK Then
                    respuesta = winInputBox.Respuesta
                    Cursor.Current = ratonAnterior
                    Return True
                Else
                    Cursor.Current = ratonAnterior
                    Return False
                End If
                End Using

            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Shows ex in the FUtilError window, with informacionAdicional as extra context, and returns
    ''' True. With lanzarExcepcion set it rethrows instead and never returns. A Nothing exception is
    ''' first replaced by a new Exception whose message is informacionAdicional, so Capture always
    ''' receives an object.
    ''' </summary>
    Public Shared Function MostrarError(ex As System.Exception, Optional informacionAdicional As String = "") As Boolean

        If lanzarExcepcion Then
            If ex Is Nothing Then ex = New System.Exception(informacionAdicional)
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex).Throw()
        End If

        ' Without an interactive session, for example under a service, the error is neither shown
        ' nor thrown, yet the result is still True. Mono always reports UserInteractive False, so there
        ' the window is shown.
        If System.Environment.UserInteractive OrElse Type.GetType("Mono.Runtime") IsNot Nothing Then
            Using winError As New MITEVEX.FUtilError(ex, informacionAdicional)
            winError.ShowDialog()
            End Using
        End If
        Return True
    End Function
    'Muestra un calendario con el mes y las fechas elegidas, al elegir una fecha modifica el parámetro fecha
    Public Shared Function MostrarCalendario(ByRef fecha As DateTime) As Boolean
        Try
            Dim sFecha As String = ""
            ' Only a year above 1900 counts as a real value. The default DateTime (year 1) opens
            ' the picker with no preselection; any other date is passed in the current culture's
            ' short date format ("d").
            If fecha.Year > 1900 Then sFecha = Format(fecha, "d")
            Using winFrc As New MITEVEX.FrmPreguntarFecha("", sFecha)
            If winFrc.ShowDialog() = DialogResult.OK Then
                If IsDate(winFrc.LFecha.Text) Then
                    ' The label text becomes a DateTime through VB's implicit conversion, and the
                    ' IsDate check above keeps that conversion from failing. Cancel, or a text
                    ' that is not a date, leaves fecha unchanged and returns False.
                    fecha = winFrc.LFecha.Text
                    Return True
                End If
            End If
            End Using
            Return False
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' String variant in which sFecha is both the initial value and the output. It is replaced only
    ''' when the dialog returns OK with a text that IsDate accepts; otherwise the method returns
    ''' False.
    ''' </summary>
    Public Shared Function MostrarCalendario(ByRef sFecha As String) As Boolean
        Try
            Using winFrc As New MITEVEX.FrmPreguntarFecha("", sFecha)
            If winFrc.ShowDialog() = DialogResult.OK Then
                If IsDate(winFrc.LFecha.Text) Then
                    If IsDate(winFrc.LFecha.Text) Then
                        sFecha = winFrc.LFecha.Text
                    Else
                        sFecha = ""
                    End If
                    Return True
                End If
            End If
            End Using
            Return False

        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Variant that can also push the result into a control. On OK the picker text goes to sFecha
    ''' and, when a control is given, into controlTexto, which then receives focus. It returns True
    ''' on any OK, even when the resulting text is empty.
    ''' </summary>
    Public Shared Function MostrarCalendario(Optional controlTexto As Control = Nothing, Optional ByRef sFecha As String = "") As Boolean
        Try
            Using winFrc As New MITEVEX.FrmPreguntarFecha("", sFecha)
            If winFrc.ShowDialog() = DialogResult.OK Then
                sFecha = winFrc.LFecha.Text
                ' A literal "NULL" from the picker becomes an empty string, so neither sFecha nor
                ' the control ever receives that word.
                If sFecha = "NULL" Then sFecha = ""
                If Not controlTexto Is Nothing Then
                    controlTexto.Text = sFecha
                    controlTexto.Focus()
                End If
                Return True
            End If
            End Using
            Return False
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' pin and info are only handed to the form's constructor. This method looks at nothing but the
    ''' dialog result, returning True only for OK.
    ''' </summary>
    Public Shared Function PreguntarPin(pin As String, info As String) As Boolean
        Try
            Dim winPin As New MITEVEX.FUtilPin(pin, info)
            If winPin.ShowDialog() = DialogResult.OK Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Shows ex as an error alert: the message as text, the full ToString as hot text, and the
    ''' error SVG image, with the default click handler. It follows the same lanzarExcepcion and
    ''' interactive-session rules as MostrarError.
    ''' </summary>
    Public Shared Function DarAlerta(ex As System.Exception) As Boolean

        If lanzarExcepcion Then System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex).Throw()

        If System.Environment.UserInteractive OrElse Type.GetType("Mono.Runtime") IsNot Nothing Then
            Return DarAlerta(Nothing, "Error", ex.Message, ex.ToString, __Imagenes.__DimeImage(__Imagenes.ClavesSvgStr.Error_, "{Images}", Nothing, Nothing))
        End If
    End Function
    ''' <summary>
    ''' General alert entry point. Everything is forwarded to __Alerta.__Mostrar, with a display
    ''' time of 7000 ms and the bottom-right corner unless the caller gives other values.
    ''' </summary>
    Public Shared Function DarAlerta(formulario As System.Windows.Forms.Form, titulo As String, texto As String, Optional hotText As String = "", Optional imagen As Image = Nothing,
                                     Optional sub_Click As AlertClickEventHandler = Nothing,
                                     Optional miliSegundos As Integer = 7000, Optional posicion As DevExpress.XtraBars.Alerter.AlertFormLocation = AlertFormLocation.BottomRight) As Boolean
        ' Without a caller handler, clicks go to Click below, which treats the clicked text as a
        ' link, an "OPEN:" command or a plain message.
        If sub_Click Is Nothing Then sub_Click = AddressOf Click
        Return __Alerta.__Mostrar(formulario, titulo, texto, hotText, imagen, sub_Click, miliSegundos, posicion, False)
    End Function
    ''' <summary>
    ''' Acts on the clicked alert: it uses the hot-tracked text when there is one, otherwise the
    ''' alert's main text.
    ''' </summary>
    Private Shared Sub Click(sender As Object, e As DevExpress.XtraBars.Alerter.AlertClickEventArgs)
        Dim ht As String = e.Info.HotTrackedText
        If ht = "" Then
            ht = e.Info.Text
        End If
        ' Texts shorter than five characters are only shown in a message box. This also keeps
        ' Substring(0, 5) below from throwing.
        If ht.Length < 5 Then
            MsgBox(ht)
            Return
        End If
        Select Case ht.Substring(0, 5).ToUpper
            Case "HTTPS"
                Sistema.EjecutarArchivo(ht, "", "", ProcessWindowStyle.Normal, "open", 0)
            Case "HTTP:"
                Sistema.EjecutarArchivo(ht, "", "", ProcessWindowStyle.Normal, "open", 0)
            Case "OPEN:"
                ' The five-character "OPEN:" prefix is cut off before running; for example
                ' "open:C:\informe.pdf" becomes "C:\informe.pdf".
                ht = ht.Substring(5)
                Sistema.EjecutarArchivo(ht, "", "", ProcessWindowStyle.Normal, "open", 0)
            Case Else
                ' Any other text is shown in a message box. This includes the exception dump that
                ' DarAlerta(ex) puts in the hot text, which starts with the exception's type name.
                MsgBox(ht)
        End Select
    End Sub
    ''' <summary>
    ''' Passes Mensaje to the FUtilMensajes form's Mensaje method and disposes the form once that
    ''' call returns. The result is True unless one of those steps throws.
    ''' </summary>
    Public Shared Function DarMensaje(ByVal Mensaje As String) As Boolean
        Try
            Dim winMensajes As New MITEVEX.FUtilMensajes
            winMensajes.Mensaje(Mensaje)
            winMensajes.Dispose()
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Opens the e-mail form with empty constructor arguments, then overwrites only the fields
    ''' whose parameter is non-empty, so blank arguments leave whatever the form itself put there.
    ''' It returns True once the dialog closes, whether or not anything was sent.
    ''' </summary>
    Public Shared Function FormEnviarEmail(Optional De As String = "", Optional Servidor As String = "", Optional Para As String = "", Optional CC As String = "", Optional CCO As String = "", Optional Asunto As String = "", Optional Archivos As String = "", Optional Cuerpo As String = "") As Boolean
        Try
            Dim winEmail As New MITEVEX.frmEmail("", "", "", "", "", "", Nothing, "", False)
            If De <> "" Then
                winEmail.TDe.Text = De
            End If
            If Servidor <> "" Then
                winEmail.TSmtpServidor.Text = Servidor
            End If
            If Para <> "" Then
                winEmail.TPara.Text = Para
            End If
            If CC <> "" Then
                winEmail.TCC.Text = CC
            End If
            If CCO <> "" Then
                winEmail.TCCO.Text = CCO
            End If
            If Asunto <> "" Then
                winEmail.TAsunto.Text = Asunto
            End If
            If Archivos <> "" Then
                winEmail.TArchivos.Text = Archivos
            End If
            If Cuerpo <> "" Then
                winEmail.TCuerpo.Text = Cuerpo
            End If
            winEmail.ShowDialog()
            Return True

        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    Public Shared Function FormAbrirArchivo(Optional Titulo As String = "Abrir archivo", Optional Nombre As String = "", Optional Filtro As String = "", Optional MultiSeleccion As Boolean = False) As String
        'nota: formatos de filtro:    "Todos los archivos|*.*"    o   "Imagenes JPG, JPEG,GIF|*.JPG;*.JPEG;*.GIF|ETIFF|*.TIFF"  este es mi preferido para imagenes
        '     facilita trabajo posterior : Dim arrayExtensiones As String() = winAF.Filter.Split("|"c) : Dim extensionesPermitidas As String = arrayExtensiones(winAF.FilterIndex * 2 - 1)
        Try


            Dim lresultado As String = ""
            Dim winAF As New OpenFileDialog
            winAF.Title = Titulo
            winAF.Multiselect = MultiSeleccion
            winAF.FileName = Nombre
            If Len(Filtro) > 0 Then
                If Right(Filtro, 1) = "|" Then Filtro = Left(Filtro, Len(Filtro) - 1)
            End If
            winAF.Filter = Filtro
            ' Cancel leaves the result as "". With MultiSeleccion, every chosen path is joined
            ' with commas, for example "C:\a.txt,C:\b.txt".
            If winAF.ShowDialog = Windows.Forms.DialogResult.OK Then
                If MultiSeleccion Then
                    For Each x As String In winAF.FileNames
                        If lresultado <> "" Then lresultado += ","
                        lresultado += x
                    Next
                Else
                    lresultado = winAF.FileName
                End If
            End If
            Return lresultado
        Catch ex As Exception
            MostrarError(ex, "Función AbrirArchivo()")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Save-file counterpart of FormAbrirArchivo, with the same trailing "|" trimming. It returns
    ''' the chosen path, or "" on cancel or error.
    ''' </summary>
    Public Shared Function FormGuardarArchivo(Optional Titulo As String = "Guardar archivo", Optional Nombre As String = "", Optional Filtro As String = "") As String
        Try
            Dim resultado As String = ""
            Dim winF As New SaveFileDialog
            winF.Title = Titulo
            winF.FileName = Nombre
            ' The non-empty check matters because Substring(Length - 1) on "" would throw.
            If Filtro <> "" Then
                If Filtro.Substring(Filtro.Length - 1) = "|" Then Filtro = Filtro.Substring(0, Filtro.Length - 1)
            End If
            winF.Filter = Filtro

            If winF.ShowDialog = Windows.Forms.DialogResult.OK Then
                resultado = winF.FileName
            End If
            Return resultado
        Catch ex As Exception
            MostrarError(ex, "Función GuardarArchivo()")
            Return ""
        End Try
    End Function
    'Dime o crea el primer control WebBrowser que haya en el control contenedor (pasado por parámetros) y lo hace visible
    Public Shared Function DimeWebBrowser(controlContenedor As Control) As System.Windows.Forms.WebBrowser
        ' Only direct children are searched, not nested ones. The first WebBrowser found is made
        ' visible and reused; otherwise a new one is added to the container and docked to fill it.
        For Each c As Control In controlContenedor.Controls
            If TypeOf c Is System.Windows.Forms.WebBrowser Then
                c.Visible = True
                Return c
            End If
        Next
        Dim nuevo As New System.Windows.Forms.WebBrowser
        nuevo.Parent = controlContenedor
        nuevo.Dock = DockStyle.Fill
        Return nuevo
    End Function
    ''' <summary>
    ''' Same reuse-or-create lookup for the PDF viewer. recienCreado is set True only when a new
    ''' viewer is created and is left untouched when one is reused, so the caller should pass in
    ''' False to read it reliably.
    ''' </summary>
    Public Shared Function DimeStrPdfViewer(controlContenedor As Control, Optional ByRef recienCreado As Boolean = False) As StrPdfViewer
        For Each c As Control In controlContenedor.Controls
            If TypeOf c Is StrPdfViewer Then
                c.Visible = True
                Dim resultado As StrPdfViewer = c
                Return resultado
            End If
        Next
        recienCreado = True
        Dim nuevo As New StrPdfViewer
        nuevo.Parent = controlContenedor
        nuevo.Dock = DockStyle.Fill
        Return nuevo

    End Function
    ''' <summary>
    ''' Same reuse-or-create lookup for the DevExpress image editor.
    ''' </summary>
    Public Shared Function DimePictureEdit(controlContenedor As Control) As DevExpress.XtraEditors.PictureEdit
        For Each c As Control In controlContenedor.Controls
            If TypeOf c Is DevExpress.XtraEditors.PictureEdit Then
                c.Visible = True
                Return c
            End If
        Next
        Dim nuevo As New DevExpress.XtraEditors.PictureEdit
        nuevo.Parent = controlContenedor
        nuevo.Dock = DockStyle.Fill
        Return nuevo
    End Function
    ''' <summary>
    ''' Same reuse-or-create lookup for the DevExpress memo editor.
    ''' </summary>
    Public Shared Function DimeMemoEdit(controlContenedor As Control) As DevExpress.XtraEditors.MemoEdit
        For Each c As Control In controlContenedor.Controls
            If TypeOf c Is DevExpress.XtraEditors.MemoEdit Then
                c.Visible = True
                Return c
            End If
        Next
        Dim nuevo As New DevExpress.XtraEditors.MemoEdit
        nuevo.Parent = controlContenedor
        nuevo.Dock = DockStyle.Fill
        Return nuevo
    End Function
    Public Shared Function DimeLabelControl(controlContenedor As Control) As DevExpress.XtraEditors.LabelControl
        For Each c As Control In controlContenedor.Controls
            If TypeOf c Is DevExpress.XtraEditors.LabelControl Then
                c.Visible = True
                Return c
            End If
        Next
        Dim nuevo As New DevExpress.XtraEditors.LabelControl
        nuevo.Parent = controlContenedor
        ' Unlike the other helpers, a new label is not docked but placed 30 pixels from the
        ' container's top-left corner.
        nuevo.Top = 30
        nuevo.Left = 30
        Return nuevo
    End Function
    ''' <summary>
    ''' Previews archivo inside controlContenedor and returns the control that shows it, or Nothing
    ''' for an empty name or an error. Text containing "://" is treated as a URL. An existing file
    ''' is routed by its upper-cased extension, and any other name ends in a "not found" label.
    ''' </summary>
    Public Shared Function MostrarArchivo(controlContenedor As Control, archivo As String, Optional pagina As Integer = 0) As Control
        Try
            If archivo = "" Then Return Nothing
            ' This runs before the viewer lookup; the Dime* helpers then set the reused or newly
            ' created control to visible.
            Form.Control.OcultarControles(controlContenedor)
            ' The URL test comes first, so an address is never checked with File.Exists.
            If InStr(archivo, "://") > 0 Then
                Dim w As System.Windows.Forms.WebBrowser = DimeWebBrowser(controlContenedor)
                w.Navigate(archivo)
                Return w
            End If
            If IO.File.Exists(archivo) Then
                ' Upper-casing makes ".pdf" and ".PDF" reach the same Case.
                Dim extension As String = Path.GetExtension(archivo).ToUpper
                Select Case extension
                    Case ".PDF"
                        Dim ocultarMenu As Boolean
                        Dim esElPrimero As Boolean
                        ' A new viewer loads the file and is set to fit the visible area. A reused
                        ' viewer reloads only when its Archivo differs, ignoring case, and keeps
                        ' its current zoom. For the same file it skips loading, so only the page
                        ' can change.
                        Dim r As StrPdfViewer = DimeStrPdfViewer(controlContenedor, esElPrimero)
                        If esElPrimero Then
                            ocultarMenu = True
                            esElPrimero = True
                        Else
                            ocultarMenu = False
                            If r.Archivo.ToUpper = archivo.ToUpper Then
                                esElPrimero = False
                            Else
                                esElPrimero = True
                            End If
                        End If
                        If esElPrimero Then
                            r.PdfViewer.LoadDocument(archivo)
                            If ocultarMenu Then
                                r.PdfViewer.ZoomMode = DevExpress.XtraPdfViewer.PdfZoomMode.FitToVisible
                            End If
                        End If
                        ' A pagina of 0 keeps the current page. For example, pagina 3 on a file
                        ' that is already open just jumps to page 3.
                        If pagina <> 0 Then r.PdfViewer.CurrentPageNumber = pagina

                        Return r
                    Case ".BMP", ".PNG", ".JPG", ".GIF", ".JPEG"
                        Dim p As DevExpress.XtraEditors.PictureEdit = DimePictureEdit(controlContenedor)
                        ' The previous image is disposed only after the new one is assigned, so
                        ' the editor never holds a disposed image.
                        Dim imagenAnterior As System.Drawing.Image = p.Image
                        p.Image = System.Drawing.Image.FromFile(archivo)
                        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
                        p.Properties.ShowMenu = True
                        p.Properties.ShowZoomSubMenu = Utils.DefaultBoolean.True
                        p.Properties.ShowScrollBars = True
                        Return p
                    Case ".TXT"
                        Dim m As DevExpress.XtraEditors.MemoEdit = DimeMemoEdit(controlContenedor)
                        ' The text is read through EVROLIN.Sistema.Archivo.LeerTodo and shown
                        ' read-only, so the preview cannot be edited.
                        Dim txt As String = EVROLIN.Sistema.Archivo.LeerTodo(archivo, Nothing)
                        m.Text = txt
                        m.Properties.ReadOnly = True
                        Return m
                    Case ".RTF_kkkk", ".DOC_kkkkk"
                        Return Nothing
                    Case Else
                        ' Other extensions, such as ".XLSX", get a label naming the extension and
                        ' the full path.
                        Dim l As DevExpress.XtraEditors.LabelControl = DimeLabelControl(controlContenedor)
                        l.Text = "Vista previa no soportada para archivos " & extension & vbNewLine & archivo
                        Return l
                End Select
            End If
            ' Reached when the name contains no "://" and no file exists at that path.
            Dim ll As DevExpress.XtraEditors.LabelControl = DimeLabelControl(controlContenedor)
            ll.Text = "Archivo no encontrado" & vbNewLine & archivo
            Return ll

        Catch ex As Exception
            ' The error is reported, or rethrown when lanzarExcepcion is set, and Nothing is
            ' returned.
            MostrarError(ex)
            Return Nothing
        End Try
    End Function
    '==============================================================================================================================================
    Public Class Imagen
        ''' <summary>
        ''' Explicit values 0 to 19 identify each icon; recurso maps them to resource bitmaps.
        ''' </summary>
        Public Enum tiposImagen As Integer
            ok = 0
            cancelar = 1
            cerrar = 2
            copiar = 3
            cortar = 4
            pegar = 5
            nuevo = 6
            editar = 7
            borrar = 8
            anular = 9
            guardar = 10
            flechaAbajo = 11
            fechaArriba = 12
            imprimir = 13
            vistaPrevia = 14
            propiedades = 15
            propiedadesConexion = 16
            calendario = 17
            refrescar = 18
            clonar = 19

        End Enum
        ''' <summary>
        ''' Returns the embedded bitmap for tipo. Sizes other than 32, including the default 16, use
        ''' the 16x16 set, and a value outside the enum returns Nothing. Some names map to
        ''' differently named resources; for example, editar gives Open_16x16 and refrescar gives
        ''' Recurrence_16x16.
        ''' </summary>
        Public Shared Function recurso(tipo As Imagen.tiposImagen, Optional tama As Integer = 16) As Bitmap
            Select Case tama
                Case 32
                Case Else
                    Select Case tipo
                        Case Util.Imagen.tiposImagen.ok
                            Return My.Resources.Ok_16x16
                        Case Util.Imagen.tiposImagen.cancelar
                            Return My.Resources.Cancel_16x16
                        Case Imagen.tiposImagen.cerrar
                            Return My.Resources.Close_16x16
                        Case Util.Imagen.tiposImagen.copiar
                            Return My.Resources.Copy_16x16
                        Case Util.Imagen.tiposImagen.cortar
                            Return My.Resources.Cut_16x16
                        Case Util.Imagen.tiposImagen.pegar
                            Return My.Resources.Paste_16x16
                        Case Util.Imagen.tiposImagen.nuevo
                            Return My.Resources.New_16x16
                        Case Util.Imagen.tiposImagen.editar
                            Return My.Resources.Open_16x16
                        Case Util.Imagen.tiposImagen.borrar
                            Return My.Resources.Delete_16x16
                        Case Util.Imagen.tiposImagen.anular
                            Return My.Resources.Anular_16x16
                        Case Util.Imagen.tiposImagen.guardar
                            Return My.Resources.Save_16x16
                        Case Util.Imagen.tiposImagen.flechaAbajo
                            Return My.Resources.ArrowDown_16x16
                        Case Util.Imagen.tiposImagen.fechaArriba
                            Return My.Resources.ArrowUp_16x16
                        Case Util.Imagen.tiposImagen.imprimir
                            Return My.Resources.Print_16x16
                        Case Util.Imagen.tiposImagen.vistaPrevia
                            Return My.Resources.Preview_16x16
                        Case Util.Imagen.tiposImagen.propiedades
                            Return My.Resources.Propiedades_16x16
                        Case Util.Imagen.tiposImagen.propiedadesConexion
                            Return My.Resources.PropiedadesConexion_16x16
                        Case Util.Imagen.tiposImagen.calendario
                            Return My.Resources.Calendario_16x16
                        Case Util.Imagen.tiposImagen.refrescar
                            Return My.Resources.Recurrence_16x16
                        Case Util.Imagen.tiposImagen.clonar
                            Return My.Resources.Clone_16x16

                    End Select
            End Select
            Return Nothing
        End Function
    End Class
End Class
