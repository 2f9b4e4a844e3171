' Saves and restores a form's window state, position and size, plus chosen control properties, in
' a per-form XML file under EVROLIN.Sistema.Carpeta.datosUsuario. Guardar builds a one-row
' DataTable, turns it into XML through EVROLIN.Datos.XML and writes it. The fixed columns are
' Maximizado, X, Y, Ancho and Alto, followed by one Control_<name>__<property> column per extra
' value. Recuperar reads the file back, keeps the position within the screens and replays the
' control columns through Form.Control.PropiedadAsignar. generarEventosMantenerPosicion ties Load
' to Recuperar and FormClosing to Guardar for non-MDI forms. The file name joins the form's Name
' and a suffix, so saving and restoring must use the same suffix.
Imports EVROLIN
Partial Class Form
    Public Class Posicion

        ''' <summary>
        ''' Example: form frmClientes with suffix "_2" maps to FormPosition_frmClientes_2.xml in the
        ''' user data folder. On an error it returns "", which makes Recuperar find no file and
        ''' Guardar fail its write.
        ''' </summary>
        Private Shared Function ArchivoPosicion(ByRef formulario As System.Windows.Forms.Form, Optional ByVal sufijo As String = "") As String
            Try
                Return EVROLIN.Sistema.Carpeta.datosUsuario & "\FormPosition_" & formulario.Name & sufijo & ".xml"
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Smallest Left over all monitors, seeded from the first screen so the result is right
        ''' even when every screen starts to the right of 0. Example: a monitor placed left of the
        ''' primary at -1920 gives -1920.
        ''' </summary>
        Public Shared Function Screens_Left() As Integer
            Try
                Dim min As Integer = 0
                Dim c = 0
                For Each pantalla As Screen In System.Windows.Forms.Screen.AllScreens()
                    c += 1
                    If c = 1 OrElse pantalla.Bounds.Left < min Then
                        min = pantalla.Bounds.Left
                    End If
                Next

                Return min

            Catch ex As Exception
                Return 0
            End Try
        End Function


        ''' <summary>
        ''' Same as Screens_Left for the top edge, so a monitor above the primary gives a negative
        ''' value.
        ''' </summary>
        Public Shared Function Screens_Top() As Integer
            Try
                Dim min As Integer = 0
                Dim c = 0
                For Each pantalla As Screen In System.Windows.Forms.Screen.AllScreens()
                    c += 1
                    If c = 1 OrElse pantalla.Bounds.Top < min Then
                        min = pantalla.Bounds.Top
                    End If
                Next

                Return min

            Catch ex As Exception
                Return 0
            End Try
        End Function


        ''' <summary>
        ''' Returns False when the file is missing, empty or cannot be parsed. Otherwise it returns
        ''' True once the row is applied, even if some controls were not found.
        ''' </summary>
        Public Shared Function Recuperar(ByRef formulario As System.Windows.Forms.Form, Optional ByVal sufijo As String = "", Optional ByVal omitirSiEsMdi As Boolean = True) As Boolean
            Try

                Dim esMDIChild As Boolean = False

                ' An MDI child, when skipped, only gets its maximized state; its position and size
                ' are left to the parent.
                If omitirSiEsMdi Then
                    If formulario.MdiParent IsNot Nothing Then esMDIChild = True
                End If

                Dim f = ArchivoPosicion(formulario, sufijo)
                If IO.File.Exists(f) = False Then Return False

                ' Abrimos el archivo
                Dim codigoXML = IO.File.ReadAllText(f)

                ' Convertimos XML A Datatable
                Dim dt = EVROLIN.Datos.XML.A_DataTable(codigoXML)

                If dt Is Nothing Then Return False
                If dt.Rows.Count = 0 Then Return False

                ' Recogemos Datos
                Dim row = dt.Rows(0)

                With formulario


                    ' Recogemos De Datatable A referencia
                    For i = 0 To dt.Columns.Count - 1
                        Dim columna = dt.Columns(i).ColumnName

                        Select Case columna.ToUpper
                            Case "Maximizado".ToUpper
                                Dim maximizado = TallaVik.Extensiones.A_Boolean_O(row("Maximizado"))
                                ' For an MDI child a stored False changes nothing, so an already
                                ' maximized child stays maximized.
                                If esMDIChild Then
                                    If maximizado = True Then
                                        .WindowState = FormWindowState.Maximized
                                    End If
                                Else
                                    If TallaVik.Extensiones.A_Boolean_O(row("Maximizado")) Then
                                        .WindowState = FormWindowState.Maximized
                                    Else
                                        .WindowState = FormWindowState.Normal
                                    End If
                                End If
                                Exit Select
                            Case "X"
                                If esMDIChild = False Then
                                    .Left = TallaVik.Extensiones.A_Integer_O(row("X"))
                                    ' The check uses only the primary screen's width, so a value
                                    ' past it is reset to 0 even when another monitor lies there.
                                    ' Example: X 2500 with a 1920-wide primary becomes 0, and
                                    ' -3000 with a screen at -1920 becomes -1920.
                                    If .Left > Screen.PrimaryScreen.WorkingArea.Width Then .Left = 0
                                    If .Left < Screens_Left() Then .Left = Screens_Left()
                                End If

                                Exit Select
                            Case "Y"
                                If esMDIChild = False Then
                                    .Top = TallaVik.Extensiones.A_Integer_O(row("Y"))
                                    If .Top > Screen.PrimaryScreen.WorkingArea.Height Then .Top = 0
                                    If .Top < Screens_Top() Then .Top = Screens_Top()
                                End If

                                Exit Select
                            Case "Ancho".ToUpper
                                If esMDIChild = False Then
                                    .Width = TallaVik.Extensiones.A_Integer_O(row("Ancho"))
                                    ' A form that ends up 0 wide gets 300, or its MinimumSize
                                    ' width when that is larger; for example, a minimum of 400
                                    ' gives 400.
                                    If .Width = 0 Then
                                        Dim min = 300
                                        If .MinimumSize.Width > min Then min = .MinimumSize.Width
                                        .Width = min
                                    End If
                                End If
                                Exit Select
                            Case "Alto".ToUpper
                                If esMDIChild = False Then
                                    .Height = TallaVik.Extensiones.A_Integer_O(row("Alto"))
                                    ' Same rule for height, with 200 as the base instead of 300.
                                    If .Height = 0 Then
                                        Dim min = 200
                                        If .MinimumSize.Height > min Then min = .MinimumSize.Height
                                        .Height = min
                                    End If
                                End If
                                Exit Select
                            Case Else
                                ' The length check ensures something follows the 8-character
                                ' Control_ prefix. What EVROLIN.Datos.VCad returns from the rest
                                ' is used as the control name, while the whole rest goes to
                                ' PropiedadAsignar.
                                If columna.Length > 8 Then
                                    ' Estamos buscando controles
                                    If columna.Substring(0, 8).ToUpper = "CONTROL_" Then
                                        Dim columna2 = columna.Substring(8)
                                        Dim _nombreControl = EVROLIN.Datos.VCad(columna2, "__")
                                        ' Find searches nested containers too. It returns an empty
                                        ' array rather than Nothing when no control matches, so
                                        ' ctrs(0) then throws and the inner Catch skips that
                                        ' column.
                                        Dim ctrs = formulario.Controls.Find(_nombreControl, True)

                                        If ctrs IsNot Nothing Then
                                            Try

                                                ' A failure here is swallowed so that one bad
                                                ' control does not stop the remaining columns.
                                                Form.Control.PropiedadAsignar(ctrs(0), columna2, row(columna), Nothing)
                                            Catch ex As Exception
                                                ' No ha sido posible
                                            End Try
                                        End If

                                    End If
                                End If

                                Exit Select
                        End Select
                    Next

                End With

                Return True


            Catch ex As Exception
                Return False
            Finally

            End Try
        End Function

        ''' <summary>
        ''' Guarda la posición del formulario en el que se llame a la función
        ''' </summary>
        ''' <param name="formulario">referencia a formulario, pe this</param>
        Public Shared Function Guardar(ByRef formulario As System.Windows.Forms.Form, Optional ByVal sufijo As String = "", Optional ByVal OmitirSiEsMdi As Boolean = True, Optional ByVal controles As System.Windows.Forms.Control() = Nothing, Optional ByVal propiedades As String() = Nothing, Optional ByVal valores() As Object = Nothing) As Boolean
            ' controles, propiedades and valores are parallel arrays: entry i of each describes
            ' one extra column, so the last two need at least as many entries as controles.
            Try
                Dim esMDIChild As Boolean = False
                If OmitirSiEsMdi Then
                    If formulario.IsMdiChild Then esMDIChild = True
                End If

                ' A minimized form is not saved, so the last file written keeps the position from
                ' before minimizing.
                If formulario.WindowState = FormWindowState.Minimized Then
                    Return True
                End If
                Dim nc = 0
                If Not controles Is Nothing Then
                    ' Five fixed values plus one per control; for example, two controls give nc =
                    ' 7 and a seven-slot row.
                    nc = 5 + controles.GetUpperBound(0) + 1
                Else
                    nc = 5
                End If

                Dim valores2(nc - 1) As Object

                Dim f = ArchivoPosicion(formulario, sufijo)

                Dim dt As New DataTable("FormPosition")
                ' Maximizado is stored as a Byte, 0 or 1, from the Integer set just below.
                dt.Columns.Add("Maximizado", Type.GetType("System.Byte"))
                dt.Columns.Add("X", Type.GetType("System.Int32"))
                dt.Columns.Add("Y", Type.GetType("System.Int32"))
                dt.Columns.Add("Ancho", Type.GetType("System.Int32"))
                dt.Columns.Add("Alto", Type.GetType("System.Int32"))

                With formulario
                    Dim maximizado = 0
                    If .WindowState = FormWindowState.Maximized Then maximizado = 1
                    valores2(0) = maximizado
                    ' While maximized, RestoreBounds supplies the normal size and place, so after
                    ' a restore the form maximizes and un-maximizes back to them.
                    valores2(1) = If(maximizado = 1, .RestoreBounds.Left, .Left)
                    valores2(2) = If(maximizado = 1, .RestoreBounds.Top, .Top)
                    valores2(3) = If(maximizado = 1, .RestoreBounds.Width, .Width)
                    valores2(4) = If(maximizado = 1, .RestoreBounds.Height, .Height)

                    If Not controles Is Nothing Then
                        For i = 0 To controles.GetUpperBound(0)

                            Dim tipo As Type

                            ' A Nothing value gets a String column, since it has no type of its
                            ' own. Any other value's column takes that value's runtime type, which
                            ' sets how it is written to XML.
                            If valores(i) Is Nothing Then
                                tipo = GetType(String)
                            Else
                                tipo = valores(i).GetType()
                            End If
                            ' The same control and property twice would give a duplicate column
                            ' name, making Add throw and Guardar return False.
                            dt.Columns.Add("Control_" & controles(i).Name & "__" & propiedades(i), tipo)
                            valores2(5 + i) = valores(i)

                        Next
                    End If

                    dt.Rows.Add(valores2)
                End With

                ' Pasamos datatable a XML
                Dim textoXML = EVROLIN.Datos.XML.A_TextoXML(dt, True)

                ' Guardamos el archivo
                IO.File.WriteAllText(f, textoXML)

                Return True

            Catch ex As Exception
                ' Any failure, including a bad path or mismatched arrays, gives False and leaves
                ' the existing file as it was.
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Must run before the form's Load event fires, for example in its constructor, or the
        ''' restore is missed. MDI children get no handlers, and calling it twice attaches both
        ''' handlers twice.
        ''' </summary>
        Public Shared Function generarEventosMantenerPosicion(ByVal f As System.Windows.Forms.Form) As Boolean
            If f.IsMdiChild = False Then
                AddHandler f.Load, AddressOf Form_Load
                AddHandler f.FormClosing, AddressOf Form_FormClosing
            End If

            Return True

        End Function

        ''' <summary>
        ''' Restores with no suffix, matching the save in Form_FormClosing; errors are swallowed so
        ''' that loading the form never fails because of a position file.
        ''' </summary>
        Private Shared Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            Try

                Dim f As System.Windows.Forms.Form = DirectCast(sender, System.Windows.Forms.Form)

                With f

                    If .IsMdiChild = False Then
                        Form.Posicion.Recuperar(f, "", True)
                    End If
                End With
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' e.Cancel is not examined, so the position is written whenever closing starts, even if
        ''' another handler later cancels it.
        ''' </summary>
        Private Shared Sub Form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
            Try
                Dim f As System.Windows.Forms.Form = DirectCast(sender, System.Windows.Forms.Form)
                Form.Posicion.Guardar(f, "", True, Nothing, Nothing, Nothing)
            Catch ex As Exception
            End Try
        End Sub


    End Class


End Class
