Imports xTabla = SL.Datos.Tabla
Partial Public Class Form

    Partial Public Class Control

        Partial Public Class LV

            ''' <summary>
            ''' Clase para ordenar ListViews por columna en tiempo de ejecución
            ''' </summary>
            Partial Public Class LvItemComparer : Implements System.Collections.IComparer
                Private col As Integer
                Private _EsDescendente As Boolean
                Private _Ordenacion As TipoOrdenacion
                ''' <summary>
                ''' Enumeración que indica el tipo de ordenación
                ''' </summary>
                Public Enum TipoOrdenacion
                    Texto = 0
                    Numero = 1
                    Fecha = 2
                End Enum
                Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
                    Dim lviX As System.Windows.Forms.ListViewItem = CType(x, System.Windows.Forms.ListViewItem)
                    Dim lviY As System.Windows.Forms.ListViewItem = CType(y, System.Windows.Forms.ListViewItem)
                    ' col must be a valid subitem index on every item, or SubItems throws.
                    Dim sText1 As String = lviX.SubItems(col).Text
                    Dim sText2 As String = lviY.SubItems(col).Text
                    Dim iLen As Integer, sFormat As String
                    Dim DtX As Date
                    Dim DtY As Date
                    Dim resp As Integer
                    Select Case _Ordenacion
                        Case TipoOrdenacion.Numero
                            If IsNumeric(sText1) And IsNumeric(sText2) Then
                                ' Both values are reformatted to the same width and compared by
                                ' their numeric value. Example: "9" and "10" give
                                ' iLen 2 and format "00.00", so "09.00" sorts before "10.00". The
                                ' integer part never needs more digits than the longer raw text
                                ' has.
                                iLen = Math.Max(sText1.Length, sText2.Length)
                                sFormat = StrDup(iLen, "0") & "." & StrDup(iLen, "0")
                                sText1 = Format(CDbl(sText1), sFormat)
                                sText2 = Format(CDbl(sText2), sFormat)
                                resp = CDbl(sText1).CompareTo(CDbl(sText2))
                            Else
                                ' If either cell is not numeric, the raw texts are compared
                                ' ordinally instead.
                                resp = String.CompareOrdinal(sText1, sText2)
                            End If
                        Case TipoOrdenacion.Fecha
                            ' A cell that is not a date keeps the default Date value, the earliest
                            ' possible date. Such cells sort before every real date in ascending
                            ' order.
                            If IsDate(sText1) Then DtX = System.DateTime.Parse(sText1)
                            If IsDate(sText2) Then DtY = System.DateTime.Parse(sText2)
                            resp = Date.Compare(DtX, DtY)
                        Case Else
                            ' This branch uses the culture-aware comparison, unlike the ordinal
                            ' compares above.
                            resp = String.Compare(sText1, sText2)
                    End Select
                    ' Descending order only flips the sign of the result.
                    If _EsDescendente Then Return -resp Else Return resp
                End Function
            End Class

            Public Structure PropiedadesColumnas
                ''' <summary>
                ''' Este dato será el mismo que las líneas del LV que contienen los datos. Más una unidad.
                ''' pues la primera columna será la 1
                ''' </summary>
                Public Columna As Integer
                Public Texto As String
                Public Formato As String
                Public Ancho As Integer
                Public Sumar As Boolean
                Public CalcularMedia As Boolean
                Public MediaColumnaNumerador As Integer
                Public MediaColumnaDenominador As Integer
            End Structure

        End Class 'LV

        Public Class TV
            Private Shared enProceso As Boolean
            ''' <summary>
            ''' Activa el evento que marca los nodos hijos cuando marcas un padre
            ''' </summary>
            ''' <param name="TV">Control para el que se activa el evento</param>
            ''' <returns>True si se produce sin error, False en caso contrario</returns>
            Public Shared Function EventoAfterCheck(ByVal TV As System.Windows.Forms.TreeView) As Boolean
                Try
                    AddHandler TV.AfterCheck, New System.Windows.Forms.TreeViewEventHandler(AddressOf AfterCheck)
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            Private Shared Sub AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
                Try
                    ' Setting Checked on other nodes below raises AfterCheck again. This shared
                    ' flag makes those nested events return at once, so only the outer call
                    ' propagates. It is one flag for every TreeView hooked, so it relies on all
                    ' events arriving on the UI thread.
                    If enProceso Then Exit Sub
                    enProceso = True
                    ' Children are pushed down first and parents are recomputed upward afterwards,
                    ' so the parent sees the node's final state.
                    ActivarHijos(e.Node)
                    ComprobarHermanos(e.Node)
                    enProceso = False
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    ' The flag is reset here too, or one failure would leave it set and silence
                    ' every later check in every tree.
                    enProceso = False
                End Try
            End Sub

            Private Shared Function ActivarHijos(ByVal Nudo As System.Windows.Forms.TreeNode) As Boolean
                Try
                    If Nudo.Nodes.Count > 0 Then
                        ' Expanding shows the children whose state is being changed.
                        Nudo.Expand()
                        For Each Nudo_i As System.Windows.Forms.TreeNode In Nudo.Nodes
                            Nudo_i.Checked = Nudo.Checked
                            ActivarHijos(Nudo_i)
                        Next
                    End If
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            Private Shared Function ComprobarHermanos(ByVal Nudo As System.Windows.Forms.TreeNode) As Boolean
                Try
                    If Nudo.Parent IsNot Nothing Then
                        Dim HayActivos As Boolean, HayDesactivos As Boolean
                        For Each Nudo_i As TreeNode In Nudo.Parent.Nodes
                            If Nudo_i.Checked Then
                                HayActivos = True
                            Else
                                HayDesactivos = True
                            End If
                        Next
                        ' Mixed siblings leave the parent as it is and stop the climb, so
                        ' ancestors above keep their current state. Nudo is always among the
                        ' siblings, so at least one of the two flags is set.
                        If HayActivos And HayDesactivos Then
                            'No hacer nada
                        Else
                            If HayActivos Then
                                Nudo.Parent.Checked = True
                                ComprobarHermanos(Nudo.Parent)
                            Else
                                Nudo.Parent.Checked = False
                                ComprobarHermanos(Nudo.Parent)
                            End If
                        End If
                    End If
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

        End Class 'TV

        ''' <summary>
        ''' Métodos para controles Text (TextBox, Label, ComboBox, CheckBox, ...)
        ''' </summary>
        Public Class [Text]
            ''' <summary>
            ''' Evento para sumar/restar un día a la fecha cuando apretas la flecha arriba/abajo
            ''' </summary>
            ''' <returns>Devuelve TRUE si se ha producido la modificación de la fecha, FALSE en caso contrario</returns>
            Public Shared Function UsarFlechasParaFecha(ByRef Tbox As System.Windows.Forms.Control, ByVal KeyCode As Integer, Optional ByRef RespError As String = "") As Boolean
                Try
                    Select Case KeyCode
                        Case Keys.Up
                            If IsDate(Tbox.Text) Then
                                ' Adding 1 to the OLE Automation serial moves exactly one day,
                                ' across month and year ends. For example, 28 February of a
                                ' non-leap year becomes 1 March. DateValue drops any time part
                                ' first.
                                Tbox.Text = Format(Date.FromOADate(DateValue(Tbox.Text).ToOADate + 1), "Short Date")
                            Else
                                ' Text that is not a date is replaced by today and still counts as
                                ' handled.
                                Tbox.Text = Format(Now, "d")
                            End If
                            Return True
                        Case Keys.Down
                            If IsDate(Tbox.Text) Then
                                Tbox.Text = Format(Date.FromOADate(DateValue(Tbox.Text).ToOADate - 1), "Short Date")
                            Else
                                Tbox.Text = Format(Now, "d")
                            End If
                            Return True
                        Case Else
                            ' Any other key returns False and leaves the text untouched.
                            Return False
                    End Select
                Catch ex As Exception
                    RespError = ex.ToString
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Valida una fecha e inserta el resultado en una etiqueta
            ''' </summary>
            ''' <param name="FechaTextBox">Control Text con la fecha a validar</param>
            ''' <param name="FechaLabel">Label de salida</param>
            ''' <param name="SiFallaDejarEnColorBlanco">Si la validación falla, saldrá el Control de la fecha en rojo claro. Si se activa éste parámetro no se colorea</param>
            ''' <returns>True si la validación se ha realizado satisfactoriamente.
            ''' En la etiqueta de salida dejará una dato con formato de fecha (corta) y en el Control de entrada la pasará a fecha larga
            ''' ,False en otro caso y en la etiqueta de salida dejará una cadena vacía</returns>
            Public Shared Function ValidarFecha(ByVal FechaTextBox As System.Windows.Forms.Control, ByVal FechaLabel As System.Windows.Forms.Label,
                                                Optional ByVal formato As String = "d",
                                                Optional ByVal ForzarEjercicioActual As Boolean = False,
                                                Optional ByVal SiFallaDejarEnColorBlanco As Boolean = False) As Boolean
                Try
                    Dim Fecha As String = EVROLIN.Datos.Fecha.ValidarFecha(FechaTextBox.Text, formato, ForzarEjercicioActual)
                    If IsDate(Fecha) Then
                        ' Only the label gets the formatted date. The input keeps its text, and
                        ' only its colour changes.
                        FechaLabel.Text = Format(CDate(Fecha), "d")
                        FechaTextBox.BackColor = Drawing.Color.LightGreen
                        Return True
                    Else
                        FechaLabel.Text = ""
                        ' White is used only when the validator returned an empty string and the
                        ' flag is set. Any other failed result is shown in salmon.
                        If Fecha = "" And SiFallaDejarEnColorBlanco Then
                            FechaTextBox.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Window)
                        Else
                            FechaTextBox.BackColor = Drawing.Color.LightSalmon
                        End If
                        Return False
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Obliga a un formato de DD/MM/YYYY en el control según se vaya tecleando y aplica el formato de fecha
            ''' </summary>
            ''' <param name="CasillaTexto">Casilla con el teste a validar</param>
            ''' <param name="NoValidar">Si se activa este parámetro no valida la fecha</param>
            ''' <returns>True si se ha producido sin error</returns>
            Public Shared Function ColocarMascaraFecha(ByRef CasillaTexto As System.Windows.Forms.MaskedTextBox, Optional ByVal NoValidar As Boolean = False) As Boolean
                Try
                    ' 0 is a required digit and 9 an optional digit or space. Day and month take
                    ' one or two digits and the year two to four.
                    CasillaTexto.Mask = "09/09/0099"
                    ' Setting ValidatingType makes the box parse its text as Date on validation
                    ' and raise TypeValidationCompleted with the result.
                    CasillaTexto.ValidatingType = GetType(Date)
                    ' With NoValidar the parse still runs, but no message is shown.
                    If NoValidar = False Then AddHandler CasillaTexto.TypeValidationCompleted, AddressOf MaskedTextBoxValidacionCompletada
                    ' Each call adds the handlers again, so call this once per box or one arrow
                    ' key would step more than one day.
                    AddHandler CasillaTexto.KeyDown, AddressOf TFecha_KeyDown
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            Private Shared Sub MaskedTextBoxValidacionCompletada(ByVal sender As Object, ByVal e As TypeValidationEventArgs)
                Try
                    If Not e.IsValidInput Then
                        Dim TxtBox_Control As MaskedTextBox = DirectCast(sender, MaskedTextBox)
                        Dim TxtBox_Texto As String = TxtBox_Control.Text
                        ' Text includes the literals, so an empty mask shows only slashes and
                        ' spaces and trims to "/  /". That case counts as no input and gives no
                        ' message.
                        If TxtBox_Texto.Trim = "/  /" Then
                            'No hacer nada.
                        Else
                            Dim MensajeError As String
                            MensajeError = "El valor no es correcto"
                            MensajeError &= vbCrLf & "·Tipo de dato requerido:" & TxtBox_Control.ValidatingType.ToString
                            MensajeError &= vbCrLf & "·Valor actual:" & TxtBox_Control.Text
                            MessageBox.Show(MensajeError, "Error validando", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        TxtBox_Control = Nothing
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
            End Sub
            ''' <summary>
            ''' Evento para sumar/restar un día a la fecha cuando apretas la flecha arriba/abajo
            ''' en un TExtBox
            ''' </summary>
            ''' <param name="TBox">TextBox para el que activar el evento</param>
            Public Shared Function EventoUsarFlechaParaFecha(ByVal TBox As System.Windows.Forms.Control) As Boolean
                Try
                    AddHandler TBox.KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf TFecha_KeyDown)
                    AddHandler TBox.Leave, New System.EventHandler(AddressOf TFecha_Leave)
                    Return True
                Catch ex As Exception
                    ' A failure to hook is not shown to the user; only the return value reports
                    ' it.
                    Return False
                End Try
            End Function
            Private Shared Sub TFecha_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
                Try
                    Dim TextBox As System.Windows.Forms.Control
                    TextBox = CType(sender, System.Windows.Forms.Control)
                    ' Empty text and the literal NULL are left as they are. Text that parses,
                    ' contains a slash and is at least 7 characters long is also kept: "1/1/2023"
                    ' stays, while "1/1/23" (6 characters) goes through the validator.
                    If TextBox.Text = "" Then 'No hacer nada
                    ElseIf TextBox.Text = "NULL" Then
                        'No hacer nada
                    ElseIf IsDate(TextBox.Text) AndAlso InStr(TextBox.Text, "/") <> 0 AndAlso TextBox.Text.Length >= 7 Then
                        'La fecha ya está con barra, se supone que es correcta
                        'No hacer nada
                    Else
                        ' Everything else, including text that does not parse, is replaced by the
                        ' validator's result without forcing the current year.
                        TextBox.Text = EVROLIN.Datos.Fecha.ValidarFecha(TextBox.Text, "d", False) 'No se fuerza, por si hay que ajustar el ejercicio
                    End If

                Catch ex As Exception
                    'Si se muestra éste error, el usuario puede enterarse de que ha falllado la validación de la fecha
                    'sin necesidad.
                End Try
            End Sub
            Private Shared Sub TFecha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
                Try
                    Dim TxtBox As System.Windows.Forms.Control = CType(sender, System.Windows.Forms.Control)
                    Dim KeyCode As Keys = e.KeyCode
                    Dim RespError As String = "" 'Lo inicializo por compabilidad con las llamadas a la función.
                    If UsarFlechasParaFecha(TxtBox, KeyCode, RespError) Then
                        ' Selecting all lets the next typed digits replace the whole date.
                        If TypeOf sender Is System.Windows.Forms.TextBox Then
                            CType(sender, System.Windows.Forms.TextBox).SelectAll()
                        ElseIf TypeOf sender Is System.Windows.Forms.MaskedTextBox Then
                            ' MaskedTextBox does not derive from TextBox, so it needs its own
                            ' branch. Control types not listed get the new date but no selection.
                            CType(sender, System.Windows.Forms.MaskedTextBox).SelectAll()
                        ElseIf TypeOf sender Is DevExpress.XtraEditors.TextEdit Then
                            CType(sender, DevExpress.XtraEditors.TextEdit).SelectAll()
                        ElseIf TypeOf sender Is DevExpress.XtraEditors.ButtonEdit Then
                            CType(sender, DevExpress.XtraEditors.ButtonEdit).SelectAll()
                        End If
                        ' This marks the arrow as consumed, so the control does not also act on
                        ' it.
                        e.Handled = True
                    End If
                Catch ex As Exception
                End Try
            End Sub


        End Class 'text

        ''' <summary>
        ''' Métodos para controles CheckBox (CheckBox, Checkedit, RadioButton, ...)
        ''' </summary>
        Public Class CheckBox
            ''' <summary>
            ''' Marca o desmarca todos los hijos de un control con el estado especificado
            ''' Sólo actúa sobre Checkbox (y derivados)
            ''' </summary>
            ''' <param name="controlContenedor">Control contenedor de los Checkbox a marcar/desmarcar</param>
            ''' <param name="valor">Valor a ponerle</param>
            ''' <returns>True si se produce sin error</returns>
            Public Shared Function __Marcar(ByVal controlContenedor As System.Windows.Forms.Control, ByVal valor As Boolean) As Boolean
                Try
                    ' Only direct children are visited, so check boxes inside nested panels or
                    ' group boxes are not touched.
                    For Each Control_i As System.Windows.Forms.Control In controlContenedor.Controls
                        'Si es un CheckBox, marcar y seguir
                        If TypeOf Control_i Is System.Windows.Forms.CheckBox Then
                            CType(Control_i, System.Windows.Forms.CheckBox).Checked = valor
                        ElseIf TypeOf Control_i Is DevExpress.XtraEditors.CheckEdit Then
                            CType(Control_i, DevExpress.XtraEditors.CheckEdit).Checked = valor
                        ElseIf TypeOf Control_i Is System.Windows.Forms.RadioButton Then
                            ' Radio buttons with AutoCheck uncheck their siblings when one is
                            ' checked. With valor True, only the last one in the container stays
                            ' checked.
                            CType(Control_i, System.Windows.Forms.RadioButton).Checked = valor
                        End If

                    Next
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

        End Class 'Checkbox

        Public Class Combo
            ''' <summary>
            ''' Devuelve el código del elemento seleccionado en el combo
            ''' </summary>
            Public Shared Function CodigoSeleccionado(ByVal combo As System.Windows.Forms.ToolStripComboBox,
                                                      Optional ByRef nombreSeleccionado As String = "") As String
                Try
                    Dim s As String = combo.Text
                    ' nombreSeleccionado receives the whole displayed text; the return value is
                    ' what VCad makes of it.
                    nombreSeleccionado = s
                    Return EVROLIN.Datos.VCad(nombreSeleccionado, "")
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            Public Shared Function CodigoSeleccionado(ByVal combo As System.Windows.Forms.ComboBox,
                                                      Optional ByRef nombreSeleccionado As String = "") As String
                Try
                    Dim s As String = combo.Text
                    nombreSeleccionado = s
                    Return EVROLIN.Datos.VCad(nombreSeleccionado, "")

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            Public Shared Function Rellena(ByRef combo As System.Windows.Forms.ToolStripComboBox, ByVal lista() As String, Optional ByVal vaciarAntes As Boolean = True) As Boolean
                ' A null list only clears the combo (when vaciarAntes is set) and returns True.
                If vaciarAntes Then combo.Items.Clear()
                If lista IsNot Nothing Then
                    For Each item As String In lista
                        combo.Items.Add(item)
                    Next
                End If
                Return True
            End Function
            Public Shared Function Rellena(ByRef combo As System.Windows.Forms.ComboBox, ByVal lista() As String, Optional ByVal vaciarAntes As Boolean = True) As Boolean

                If vaciarAntes Then combo.Items.Clear()
                If lista IsNot Nothing Then
                    For Each item As String In lista
                        combo.Items.Add(item)
                    Next
                End If
                Return True
            End Function
            ''' <summary>
            ''' Rellena una combo con el nombre de las anumeraciones
            ''' </summary>
            ''' <param name="combo">Combo a rellenar</param>
            ''' <param name="GetType_enumeracion">Tipo de la enumeración</param>
            ''' <param name="alfabetico">True para mostrados alfabéticos, False para mantener los valores de las enumeraciones.
            ''' Indica si se van o no a ordenar alfabéticamente las opciones</param>
            ''' <returns>True si se ha producido sin error</returns>
            Public Shared Function Rellena(ByRef combo As System.Windows.Forms.ComboBox, ByVal GetType_enumeracion As Type, Optional ByVal alfabetico As Boolean = False) As Boolean
                If alfabetico Then
                    Dim Valores As Array = [Enum].GetValues(GetType_enumeracion)
                    Dim Nombres() As String = [Enum].GetNames(GetType_enumeracion)
                    ' The values are sorted using the names as keys, so the combo lists them in
                    ' name order. Example: an enum with B = 0 and A = 1 shows A, then B.
                    Array.Sort(Nombres, Valores)
                    combo.DataSource = Valores
                Else
                    combo.DataSource = [Enum].GetValues(GetType_enumeracion)
                End If
                Return True
            End Function
            Public Shared Function Rellena(ByRef combo As System.Windows.Forms.ToolStripComboBox, ByVal GetType_enumeracion As Type, Optional ByVal alfabetico As Boolean = False) As Boolean
                ' Unlike the ComboBox overload, items are appended here and existing items stay.
                Dim Valores As Array = [Enum].GetValues(GetType_enumeracion)
                If alfabetico Then
                    Dim Nombres() As String = [Enum].GetNames(GetType_enumeracion)
                    Array.Sort(Nombres, Valores)
                End If
                For i As Integer = 0 To Valores.Length - 1
                    combo.Items.Add(Valores.GetValue(i))
                Next
                Return True
            End Function
            ''' <summary>
            ''' Rellena un desplegable con los valores de la tabla
            ''' </summary>
            ''' <param name="longCampo_0">Longitud a utilizar como longitud para el primer campo, si hay segundo, se utiliza 
            ''' la separación de 2 espacios</param>
            Public Shared Function Rellena(ByRef DT As Data.DataTable, ByRef combo As System.Windows.Forms.ComboBox, Optional ByVal longCampo_0 As Integer = 15, Optional ByVal colocarLineaEnBlanco As Boolean = True) As Boolean
                Try
                    ' The combo is cleared before the null check, and the blank line is added even
                    ' when DT is Nothing.
                    combo.Items.Clear()
                    If colocarLineaEnBlanco Then combo.Items.Add("")
                    If DT Is Nothing Then Return True
                    Dim campos As Integer = DT.Columns.Count
                    If campos > 0 Then
                        For Each DR As Data.DataRow In DT.Rows
                            ' PadRight never truncates, so a first value longer than longCampo_0
                            ' pushes the second column out of line. Example: "AB" with width 15
                            ' becomes "AB", 13 spaces, the two separator spaces, then the second
                            ' field. Columns after the second are ignored.
                            Dim s As String = DR(0).ToString.PadRight(longCampo_0)
                            If campos > 1 Then s &= "  " & DR(1).ToString
                            combo.Items.Add(s)
                        Next
                    End If
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "Error rellenando desplegable")
                    Return False
                End Try
            End Function
            Public Shared Function Rellena(ByRef DT As Data.DataTable, ByRef combo As System.Windows.Forms.ToolStripComboBox, Optional ByVal longCampo_0 As Integer = 15, Optional ByVal colocarLineaEnBlanco As Boolean = True) As Boolean
                Try
                    combo.Items.Clear()
                    If colocarLineaEnBlanco Then combo.Items.Add("")
                    If DT Is Nothing Then Return True
                    Dim campos As Integer = DT.Columns.Count
                    If campos > 0 Then
                        For Each DR As Data.DataRow In DT.Rows
                            Dim s As String = DR(0).ToString.PadRight(longCampo_0)
                            If campos > 1 Then s &= "  " & DR(1).ToString
                            combo.Items.Add(s)
                        Next
                    End If
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "Error rellenando desplegable")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Rellena un desplegable con las fuentes del sistema para que se puedan elegir
            ''' </summary>
            Public Shared Function RellenaFuentes(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
                Return Rellena(combo, EVROLIN.Dibujo.Fuente.Lista, True)
            End Function
            ''' <summary>
            ''' Rellena un desplegable con las fuentes del sistema para que se puedan elegir
            ''' </summary>
            Public Shared Function RellenaFuentes(ByRef combo As System.Windows.Forms.ToolStripComboBox) As Boolean
                Return Rellena(combo, EVROLIN.Dibujo.Fuente.Lista, True)
            End Function
            ''' <summary>
            ''' Rellena un combo con las impresoras instaladas en el equipo
            ''' </summary>
            Public Shared Function RellenaImpresoras(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
                Return Rellena(combo, Impresora.ListaImpresoras, True)
            End Function
            ''' <summary>
            ''' Rellena un combo con las impresoras instaladas en el equipo
            ''' </summary>
            Public Shared Function RellenaImpresoras(ByRef combo As System.Windows.Forms.ToolStripComboBox) As Boolean
                Return Rellena(combo, Impresora.ListaImpresoras, True)
            End Function

            ''' <summary>
            ''' Coloca el cursor del combo sobre un valor dado.
            ''' </summary>
            ''' <param name="combo">Combo a situar</param>
            ''' <param name="valor">Valor</param>
            Public Shared Function Situar(ByVal combo As System.Windows.Forms.ToolStripComboBox, ByVal valor As String) As Boolean
                Try
                    ' Nothing returns True without touching the selection. An empty or blank value
                    ' falls through and returns False, also leaving the selection as it was.
                    If valor Is Nothing Then Return True
                    valor = valor.Trim
                    If valor = "" Then
                        'Lo dejo desmarcado
                    Else
                        'Si hay algún elemento en la lista a pelo (es decir 8 son 8 o "N    Anulada") no hay pareado,
                        'rompiendo más nada, así que voy uno a uno.
                        For Each item1 As String In combo.Items
                            ' Items must be strings; any other item type makes the loop cast fail,
                            ' which is reported and returns False.
                            Dim item As String
                            item = item1
                            'Sacar el código
                            If item IsNot Nothing Then item = item.Trim
                            ' Matching is case-insensitive, first on the trimmed item and then on
                            ' what VCad makes of it. The first item that matches wins.
                            If UCase(item) = UCase(valor) Then
                                ' item1 is used here because item is a trimmed copy and may not
                                ' equal the stored item.
                                combo.SelectedItem = item1
                                Return True
                            End If

                            Dim Cod As String = item
                            Cod = EVROLIN.Datos.VCad(Cod, "")
                            If UCase(Cod) = UCase(valor) Then
                                combo.SelectedItem = item1
                                Return True
                            End If
                        Next

                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
                Return False
            End Function
            ''' <summary>
            ''' Coloca el cursor del combo sobre un valor dado.
            ''' </summary>
            ''' <param name="combo">Combo a situar</param>
            ''' <param name="valor">Valor</param>
            Public Shared Function Situar(ByVal combo As System.Windows.Forms.ComboBox, ByVal valor As String) As Boolean
                Try
                    If valor Is Nothing Then Return True
                    valor = valor.Trim
                    If valor = "" Then
                        'Lo dejo desmarcado
                    Else
                        'Si hay algún elemento en la lista a pelo (es decir 8 son 8 o "N    Anulada") no hay pareado,
                        'rompiendo más nada, así que voy uno a uno.
                        For Each item1 As String In combo.Items
                            Dim item As String
                            item = item1
                            'Sacar el código
                            If item IsNot Nothing Then item = item.Trim
                            If UCase(item) = UCase(valor) Then
                                combo.SelectedItem = item1
                                Return True
                            End If

                            Dim Cod As String = item
                            Cod = EVROLIN.Datos.VCad(Cod, "")
                            If UCase(Cod) = UCase(valor) Then
                                combo.SelectedItem = item1
                                Return True
                            End If
                        Next

                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
                Return False
            End Function

        End Class


        Public Class [List]
            ''' <summary>
            ''' Para mantener la última búsqueda
            ''' </summary>
            Private Shared ultimaBusqueda As String
            ''' <summary>
            ''' Agrega un conjunto de líneas a una lista
            ''' </summary>
            ''' <param name="Lista">Control lista</param>
            ''' <param name="valores">Array de valores a agregar</param>
            Public Shared Function AgregarLineas(ByRef Lista As System.Windows.Forms.ListBox,
                                                 ByVal valores() As String) As Boolean
                ' A null array returns True before Lista is checked.
                If valores Is Nothing Then Return True
                If Lista Is Nothing Then Return False
                For Each Valor As String In valores
                    Lista.Items.Add(Valor)
                Next
                Return True
            End Function
            Public Shared Function Rellenar(ByRef Lista As System.Windows.Forms.ListBox,
                                            ByVal DT As Data.DataTable,
                                            Optional ByVal LongCampo0_Tab_LongCampo1 As String = "",
                                            Optional ByVal Alineacion01Campo0_Tab_Alineacion01Campo1 As String = "") As Boolean
                'LongCampo0_Tab_LongCampo1,: Separado por tabulador. Si no existe se utiliza la longitud
                Try
                    Lista.Items.Clear()
                    ' Items are cleared before the null check, so a null table leaves the list
                    ' empty.
                    If DT Is Nothing Then Return True
                    Dim campos As Integer = DT.Columns.Count
                    If campos > 0 Then

                        Dim longitudes() As String = LongCampo0_Tab_LongCampo1.Split(vbTab)
                        Dim alineacion() As String = Alineacion01Campo0_Tab_Alineacion01Campo1.Split(vbTab)
                        For Each DR As Data.DataRow In DT.Rows
                            Dim s As String = ""
                            For i As Integer = 0 To campos - 1
                                Dim valor As String = DR(i).ToString
                                Dim Alinear As Integer = 0
                                Dim [long] As Integer = 0
                                ' Widths and alignments are tab-separated, one per column. A
                                ' missing or empty entry gives width 0, which adds the value
                                ' without padding. A non-numeric entry makes CInt throw, leaving
                                ' the list partly filled.
                                If longitudes.GetUpperBound(0) >= i AndAlso longitudes(i) <> "" Then [long] = CInt(longitudes(i)) 'Lo dejo en 0 para que el último se vea completo
                                If alineacion.GetUpperBound(0) >= i AndAlso alineacion(i) <> "" Then Alinear = CInt(alineacion(i))

                                ' Columns are joined with no separator, so each width must include
                                ' any spacing wanted. Example: widths "5" and alignments "1" turn
                                ' ("7", "Alpha") into "    7Alpha".
                                If [long] > 0 Then
                                    ' Alignment 0 pads on the right (left-aligned); any other
                                    ' value pads on the left.
                                    If Alinear = 0 Then
                                        s &= valor.PadRight([long])
                                    Else
                                        s &= valor.PadLeft([long])
                                    End If
                                Else
                                    s &= valor
                                End If
                            Next
                            Lista.Items.Add(s)
                        Next
                    End If
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "Error rellenando lista")
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Copia el contenido de un listado al clipboard
            ''' </summary>
            Public Shared Function CopiaListado(ByRef Lista As System.Windows.Forms.ListBox) As Integer
                Try
                    Dim contador As Integer
                    Dim s As String = ""
                    Dim totalRegistros As Integer = Lista.Items.Count
                    For contador = 0 To totalRegistros - 1
                        ' GetItemText applies the list's display settings. Every line, the last
                        ' included, ends with CRLF.
                        s &= Lista.GetItemText(Lista.Items.Item(contador)) & vbCrLf
                    Next
                    Sistema.CopiarTexto(s)
                    Util.DarMensaje("Lista copiada Ok")
                    ' 0 is returned both for an empty list and on error.
                    Return totalRegistros
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return 0
                End Try
            End Function
            ''' <summary>
            ''' Reemplaza una línea de una lista
            ''' </summary>
            ''' <param name="Texto">Dato que sustituye a la línea</param>
            ''' <param name="Indice">Índice de la línea a sustituir</param>
            Public Shared Function ReemplazarLinea(ByRef Lista As System.Windows.Forms.ListBox, ByVal Texto As String, ByVal Indice As Integer) As Boolean
                Try
                    ' Inserting at Indice + 1 before removing Indice leaves the new text at
                    ' Indice. When Indice is the last line, the insert appends. An index out of
                    ' range is reported and returns False.
                    Lista.Items.Insert(Indice + 1, Texto)
                    Lista.Items.RemoveAt(Indice)
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Busca un texto en un listbox,
            '''despues de la posicion actual (si existe alguno seleccionado)
            ''' </summary>
            Public Shared Function BuscarTexto(ByRef Lista As System.Windows.Forms.ListBox, ByRef Texto_a_buscar As String) As Boolean
                Try
                    Dim Texto As String, NumEnc As Integer
                    Dim indice As Integer
                    If Texto_a_buscar = "" Then
                        ' An empty argument asks the user, offering the last search as the
                        ' default.
                        Texto = InputBox("Cadena de caracteres a buscar", "", ultimaBusqueda)
                    Else
                        Texto = Texto_a_buscar
                    End If
                    Texto_a_buscar = Texto
                    If Texto = "" Then Return True
                    ' Repeating the last search continues after the last entry of SelectedIndices;
                    ' a new text starts again from the top. ultimaBusqueda is shared by every
                    ' ListBox.
                    If Texto = ultimaBusqueda Then
                        If Lista.SelectedItems.Count > 0 Then
                            indice = Lista.SelectedIndices(Lista.SelectedItems.Count - 1)
                        Else
                            indice = -1 'Para seguir buscando por la primera
                        End If
                    Else
                        'Cambia la busqueda, busco por la primera coincidencia
                        indice = -1
                    End If
                    ultimaBusqueda = Texto

                    For NumEnc = indice + 1 To Lista.Items.Count - 1
                        Dim s As String = Lista.Items(NumEnc).ToString
                        ' InStr compares case-sensitively here and uses ToString of the item, not
                        ' its display text.
                        If InStr(s, Texto) Then
                            Lista.SelectedIndex = NumEnc
                            Return True
                        End If
                    Next
                    MsgBox("No hay mas registros que cumplan la condición")
                    ' Clearing the caller's text makes the next call prompt again. The method
                    ' still returns True when nothing is found.
                    Texto_a_buscar = ""
                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

        End Class

        Partial Public Class __Menu

        End Class

    End Class 'Control

End Class 'Form
