' Helpers for Windows Forms windows and controls: reading a window's title through user32,
' measuring border thickness, finding a form from its handle, adding system-menu entries,
' capturing a form or control from the screen into a bitmap, and then copying that bitmap to the
' clipboard or printing it, plus centring, shaking, recolouring and setting a property by name.
' The Form-level methods mostly pass their arguments on to the nested Control class. Capture feeds
' both CopiarImagen and Imprimir. Imprimir keeps its capture in the shared _ImagenControl field,
' which the PrintPage handler reads, so the field has to be filled before printing or the preview
' starts.
Imports System.Windows.Forms
Imports MITEVEX.Form.Control


Partial Public Class Form
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function GetWindowText(ByVal hWnd As Integer,
     ByVal lpString As System.Text.StringBuilder,
     ByVal cch As Integer) As Integer

    End Function
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function WindowFromPoint(point As System.Drawing.Point) As Integer

    End Function

    Public Shared Function TextoVentana(ByVal hWnd As Integer) As String
        ' The buffer holds 256 spaces so that txt.Length gives GetWindowText a capacity of 256
        ' characters. The call returns how many characters it copied, and Left cuts the text to
        ' that length, so a return of 0 yields an empty string.
        Dim txt As New System.Text.StringBuilder(StrDup(256, " "))
        Dim largo As Integer = GetWindowText(hWnd, txt, txt.Length)
        Return Left(txt.ToString, largo)
    End Function

    Public Shared Function Agitar(Formulario As Windows.Forms.Form, Optional Iteraciones As Integer = 20, Optional PixelesDesplazamientoPrimeraIteracion As Integer = 10, Optional MilisegundosPausaPrimeraIteracion As Integer = 40) As Boolean
        Return Control.Agitar(Formulario, Iteraciones, PixelesDesplazamientoPrimeraIteracion, MilisegundosPausaPrimeraIteracion)
    End Function


    ''' <summary>
    ''' The difference between outer and client width covers the left and right borders, so it is
    ''' halved; for example, 816 minus 800 gives 8. The "/" produces a Double that is rounded back
    ''' to Integer, so an odd difference such as 17 gives 8.5 and then 8. Any exception returns 0.
    ''' </summary>
    Public Shared Function AnchoBorde(ByRef formulario As Windows.Forms.Form) As Integer
        Try
            Return (formulario.Width - formulario.ClientSize.Width) / 2
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Subtracts one side border from the non-client height. For example, Height 839, client height
    ''' 800 and border 8 give 31. Any exception returns 0.
    ''' </summary>
    Public Shared Function AltoBorde(ByRef formulario As Windows.Forms.Form) As Integer
        Try
            Dim AnchoBorde As Integer = MITEVEX.Form.AnchoBorde(formulario)
            Return formulario.Height - formulario.ClientSize.Height - AnchoBorde
        Catch ex As Exception
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' FromHandle returns Nothing when no managed control owns the handle. The result is converted
    ''' to Form, so the handle must belong to a Form. The Integer overload works the same way.
    ''' </summary>
    Public Shared Function GetForm(ByVal handle As Integer) As Windows.Forms.Form
        Return Windows.Forms.Control.FromHandle(handle)
    End Function
    Public Shared Function GetForm(ByVal handle As IntPtr) As Windows.Forms.Form
        Return Windows.Forms.Control.FromHandle(handle)
    End Function


    ''' <summary>
    ''' Returns False and changes nothing when the form has no control box, is an MDI child, or is
    ''' not on Windows NT. Otherwise six __CustomSystemMenu objects are built on the form's handle
    ''' with distinct ids 1001 to 1006.
    ''' </summary>
    Public Shared Function AmpliarSystemMenu(f As Windows.Forms.Form) As Boolean
        If Not f.ControlBox Then Return False
        If f.IsMdiChild Then Return False
        ' The system menu lives in user32, which only Windows has: elsewhere (Mono) the extra
        ' entries are skipped and the form opens as usual.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return False
        Dim Handle = f.Handle.ToInt32

        Dim menuCalculadora As New __CustomSystemMenu(Handle, "Calculadora", 1001, __CustomSystemMenu.acciones.abrirCalculadora, True)
        Dim menuExplorador As New __CustomSystemMenu(Handle, "Explorador de Windows", 1002, __CustomSystemMenu.acciones.abrirExplorador, False)
        Dim menuBlocDeNotas As New __CustomSystemMenu(Handle, "Bloc de notas", 1003, __CustomSystemMenu.acciones.abrirBlocDeNotas, False)
        Dim menuNavegador As New __CustomSystemMenu(Handle, "Navegador", 1004, __CustomSystemMenu.acciones.abrirNavegador, False)
        Dim menuPrintForm As New __CustomSystemMenu(Handle, "Imprimir formulario", 1005, __CustomSystemMenu.acciones.vistaPreviaVentana, True)
        Dim menuCapturarVentana As New __CustomSystemMenu(Handle, "Capturar ventana", 1006, __CustomSystemMenu.acciones.capturarVentana, False)

        Return True
    End Function


    ''' <summary>
    ''' When S is left as Nothing its Width is 0, so CapturarControl returns the whole form
    ''' uncropped.
    ''' </summary>
    Public Shared Function CapturarFormulario(ByVal frm As Windows.Forms.Form, Optional X As Integer = 0, Optional Y As Integer = 0, Optional S As Drawing.Size = Nothing) As Drawing.Bitmap
        Return MITEVEX.Form.Control.CapturarControl(frm, X, Y, S)
    End Function
    Public Shared Function CopiarImagen(ByVal frm As Windows.Forms.Form, Optional X As Integer = 0, Optional Y As Integer = 0, Optional S As Drawing.Size = Nothing) As Boolean
        Dim imgCtl = CapturarFormulario(frm, X, Y, S)
        System.Windows.Forms.Clipboard.SetDataObject(imgCtl)
        Return True
    End Function
    Public Shared Function Imprimir(f As Windows.Forms.Form, Optional vistaPrevia As Boolean = False, Optional X As Integer = 0, Optional Y As Integer = 0, Optional S As Drawing.Size = Nothing, Optional ps As System.Drawing.Printing.PrinterSettings = Nothing) As Boolean
        Return Control.Imprimir(f, vistaPrevia, X, Y, S, ps)
    End Function

    Partial Public Class Control
        Shared _ImagenControl As Drawing.Bitmap


        ''' <summary>
        ''' Pixels are copied from the screen, so the image holds whatever is visible over the
        ''' control's area at that moment. A Form uses its Location and full outer Size. Any other
        ''' control uses the X and Y from Posicion as the screen origin. The caller owns the
        ''' returned bitmap.
        ''' </summary>
        Public Shared Function CapturarControl(ByVal ctr As Windows.Forms.Control, Optional X As Integer = 0, Optional Y As Integer = 0, Optional S As Drawing.Size = Nothing) As Drawing.Bitmap
            Dim CtrGraphic As Graphics = ctr.CreateGraphics
            Dim s1 As Drawing.Size = ctr.Size
            Dim CtrMemImage As New Drawing.Bitmap(s1.Width, s1.Height, CtrGraphic)
            CtrGraphic.Dispose()
            Dim memoryGraphic As Graphics = Graphics.FromImage(CtrMemImage)
            If TypeOf ctr Is Windows.Forms.Form Then
                memoryGraphic.CopyFromScreen(ctr.Location.X, ctr.Location.Y, 0, 0, s1)
            Else
                memoryGraphic.CopyFromScreen(Posicion(ctr, Nothing).X, Posicion(ctr, Nothing).Y, 0, 0, s1)
            End If
            memoryGraphic.Dispose()
            ' Cropping happens only when S.Width is positive. For a 300×200 control, X=10, Y=20
            ' and S=100×50 return the 100×50 block whose top-left pixel is (10,20). Clone throws
            ' if the rectangle reaches outside the capture.
            If S.Width > 0 Then
                Dim r As New Drawing.Rectangle(X, Y, S.Width, S.Height)
                Dim recorte As Drawing.Bitmap = CtrMemImage.Clone(r, CtrMemImage.PixelFormat)
                ' After cropping, the full capture is disposed so that only the crop stays alive.
                CtrMemImage.Dispose()
                Return recorte
            Else
                Return CtrMemImage
            End If
        End Function

        ''' <summary>
        ''' Looks the type up by its full name in the assembly that contains Form. If the name is
        ''' not found, GetType gives Nothing and CreateInstance throws. The type needs a
        ''' parameterless constructor.
        ''' </summary>
        Public Shared Function CrearControl(ByVal sFullTypeName As String) As Windows.Forms.Control
            Dim currentAssembly As Reflection.Assembly
            currentAssembly = GetType(Form).Assembly()
            Dim objt As Type
            objt = currentAssembly.GetType(sFullTypeName)
            Dim ctr As Windows.Forms.Control = Activator.CreateInstance(objt)
            Return ctr
        End Function

        ''' <summary>
        ''' Only direct children whose exact runtime type equals tipo match, so subclasses and
        ''' grandchildren are skipped, and the first match is shown and returned. Otherwise, when
        ''' crearSiNoExiste is set, a new instance is made, and setting its Parent adds it to
        ''' contenedor.Controls.
        ''' </summary>
        Public Shared Function MostrarControl(ByVal contenedor As Windows.Forms.Control, ByVal tipo As Type, Optional ByVal crearSiNoExiste As Boolean = False) As Windows.Forms.Control
            For Each ctr As Windows.Forms.Control In contenedor.Controls
                If ctr.GetType = tipo Then
                    ctr.Visible = True
                    Return ctr
                End If
            Next
            If crearSiNoExiste Then
                Dim ctr As Windows.Forms.Control = Activator.CreateInstance(tipo)
                ctr.Parent = contenedor
                Return ctr
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Hides the direct children only. Nested controls keep their own Visible value but
        ''' disappear along with their hidden parent.
        ''' </summary>
        Public Shared Function OcultarControles(controlContenedor As Windows.Forms.Control) As Boolean
            For Each ctr As Windows.Forms.Control In controlContenedor.Controls
                ctr.Visible = False
            Next
            Return True
        End Function
        ''' <summary>
        ''' Returns True whatever is placed on the clipboard.
        ''' </summary>
        Public Shared Function CopiarImagen(ByVal ctr As Windows.Forms.Control, Optional X As Integer = 0, Optional Y As Integer = 0, Optional S As Drawing.Size = Nothing) As Boolean
            Dim imgCtl = CapturarControl(ctr, X, Y, S)
            System.Windows.Forms.Clipboard.SetDataObject(imgCtl)
            Return True
        End Function

        ''' <summary>
        ''' The previous capture is disposed before a new one replaces it. The shared PrintPage
        ''' handler has no other way to reach the image. The capture is taken before any dialog
        ''' opens, so the preview window is not in it. A null ps leaves the PrintDocument's default
        ''' printer settings.
        ''' </summary>
        Public Shared Function Imprimir(ctr As Windows.Forms.Control, Optional vistaPrevia As Boolean = False, Optional X As Integer = 0, Optional Y As Integer = 0, Optional S As Drawing.Size = Nothing, Optional ps As System.Drawing.Printing.PrinterSettings = Nothing) As Boolean
            If _ImagenControl IsNot Nothing Then _ImagenControl.Dispose()
            _ImagenControl = CapturarControl(ctr, X, Y, S)
            Dim printDocForm As New Drawing.Printing.PrintDocument()
            If ps Is Nothing Then
            Else
                printDocForm.PrinterSettings = ps
            End If
            AddHandler printDocForm.PrintPage, AddressOf printDocForm_PrintPage

            If vistaPrevia Then
                Dim objPrintPreview As New Windows.Forms.PrintPreviewDialog
                objPrintPreview.Document = printDocForm
                objPrintPreview.WindowState = FormWindowState.Maximized
                ' ShowDialog blocks until the preview is closed, so disposing the dialog and the
                ' document afterwards is done only once printing or previewing has finished.
                objPrintPreview.ShowDialog()
                objPrintPreview.Dispose()
            Else
                printDocForm.Print()
            End If
            printDocForm.Dispose()
            Return True
        End Function

        ''' <summary>
        ''' Draws the stored capture on one page, 120 units from the top. It is centred horizontally
        ''' when the visible page width exceeds the bitmap width. For example, a page width of 827
        ''' and an image width of 600 give an offset of 113.5. Otherwise the image starts at the
        ''' left edge, and anything past the page is clipped.
        ''' </summary>
        Private Shared Sub printDocForm_PrintPage(
                   ByVal sender As Object,
                   ByVal e As System.Drawing.Printing.PrintPageEventArgs
                   )
            Dim ancho As Single = e.Graphics.VisibleClipBounds.Width
            Dim ancho2 As Single = _ImagenControl.Width
            Dim desplazamientoX As Single = 0
            Dim Y As Single = 120
            If ancho > ancho2 Then
                desplazamientoX = (ancho - ancho2) / 2
            End If
            e.Graphics.DrawImage(_ImagenControl, desplazamientoX, Y)
        End Sub

        ''' <summary>
        ''' A control without a parent is placed relative to the primary screen's working-area size;
        ''' otherwise it is placed inside its parent's client area. Integer division is used, so an
        ''' area of 1920×1040 and a control of 800×600 give Left 560 and Top 220. Any exception
        ''' returns False.
        ''' </summary>
        Public Shared Function Centrar(ByRef ctr As Windows.Forms.Control, Optional enAltura As Boolean = True, Optional enAnchura As Boolean = True) As Boolean
            Try
                If ctr.Parent Is Nothing Then
                    Dim area As System.Drawing.Rectangle = Windows.Forms.Screen.PrimaryScreen.WorkingArea
                    If enAltura Then ctr.Top = (area.Height - ctr.Height) \ 2
                    If enAnchura Then ctr.Left = (area.Width - ctr.Width) \ 2
                Else
                    If enAltura Then ctr.Top = (ctr.Parent.ClientSize.Height - ctr.Height) \ 2
                    If enAnchura Then ctr.Left = (ctr.Parent.ClientSize.Width - ctr.Width) \ 2
                End If
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Moves the control left and right with offsets that shrink linearly, then restores its
        ''' original Left. With the defaults 20, 10 and 40, factorDesp is 0.5 and factorPausa is 2.
        ''' Step 1 gives 19×0.5=9.5, rounded to 10 and negated because the step is odd; step 2 gives
        ''' +9; step 3 gives -8; step 20 gives 0. Pausa receives 38, 36, and so on down to 0.
        ''' Refresh repaints each step while this loop holds the UI thread.
        ''' </summary>
        Public Shared Function Agitar(ByVal controlAgitar As Windows.Forms.Control, Optional iteraciones As Integer = 20, Optional pixelesDesplazamientoPrimeraIteracion As Integer = 10, Optional MilisegundosPausaPrimeraIteracion As Integer = 40) As Boolean
            Try
                Dim ctr = controlAgitar
                Dim posOriginal = ctr.Left
                If iteraciones = 0 Then Return True
                Dim factorDesp As Double = pixelesDesplazamientoPrimeraIteracion / iteraciones
                Dim factorPausa As Double = MilisegundosPausaPrimeraIteracion / iteraciones
                For a = 1 To iteraciones
                    Dim dif As Integer = (iteraciones - a) * factorDesp
                    ' a/2 differs from its rounded value only for odd a, which flips the offset to
                    ' the left.
                    If ((a / 2) <> CInt(a / 2)) Then
                        dif = -dif
                    End If
                    If factorPausa <> 0 Then EVROLIN.Sistema.Pausa((iteraciones - a) * factorPausa)
                    ctr.Left = posOriginal + dif
                    ctr.Refresh()
                Next
                ctr.Left = posOriginal
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' A Form, Panel or GroupBox, including their subclasses, counts as a container even when
        ''' empty. Any other control counts only if it has children. Nothing returns False.
        ''' </summary>
        Public Shared Function EsContenedor(ctr As Windows.Forms.Control) As Boolean
            Try
                If ctr Is Nothing Then Return False
                If ctr.HasChildren OrElse TypeOf ctr Is Windows.Forms.Form OrElse TypeOf ctr Is Panel OrElse TypeOf ctr Is GroupBox Then
                    Return True
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The colour changes only where the current value equals colorAnterior under Color
        ''' equality. That equality also compares the colour's name and state, so Color.Red does not
        ''' equal FromArgb(255,0,0). omitirHijos applies only to the top control, because each
        ''' recursive call passes False and recolours all descendants depth-first. An unrecognised
        ''' propiedad returns False before any child is visited.
        ''' </summary>
        Public Shared Function CambiarColor(ByRef ctr As Windows.Forms.Control, colorAnterior As Color, NuevoColor As Color, Optional ByVal propiedad As PropiedadColor = Control.PropiedadColor.Backcolor, Optional omitirHijos As Boolean = False) As Boolean
            Try
                Select Case propiedad
                    Case Control.PropiedadColor.Backcolor
                        If ctr.BackColor = colorAnterior Then ctr.BackColor = NuevoColor
                    Case Control.PropiedadColor.Forecolor
                        If ctr.ForeColor = colorAnterior Then ctr.ForeColor = NuevoColor
                    Case Else
                        Return False
                End Select
                If omitirHijos Then
                    Return True
                End If
                If ctr.Controls.Count > 0 Then
                    For Each ctrHijo As Windows.Forms.Control In ctr.Controls
                        CambiarColor(ctrHijo, colorAnterior, NuevoColor, propiedad, False)
                    Next
                End If
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Looks up a public, case-sensitive property on the object's runtime type and sets it,
        ''' exposing the PropertyInfo through RespInfoPropiedad. An empty name returns False without
        ''' a lookup. An unknown name throws an exception naming the property and the object. A
        ''' value of the wrong type fails inside SetValue.
        ''' </summary>
        Public Shared Function PropiedadAsignar(ByVal Ctl As Object, ByVal Propiedad As String, ByVal Valor As Object, Optional ByRef RespInfoPropiedad As Reflection.PropertyInfo = Nothing) As Boolean
            If Propiedad <> "" Then
                ' Obtiene información de la propiedad
                RespInfoPropiedad = Ctl.GetType.GetProperty(Propiedad)
                ' Valida
                If RespInfoPropiedad Is Nothing Then
                    ' Error
                    Throw New Exception("Propiedad incorrecta: " & Propiedad & vbCrLf & "Control: " & Ctl.ToString)
                Else
                    ' Asigna
                    RespInfoPropiedad.SetValue(Ctl, Valor, Nothing)
                End If
                ' OK
                Return True
            Else
                Return False
            End If
        End Function

    End Class
End Class
