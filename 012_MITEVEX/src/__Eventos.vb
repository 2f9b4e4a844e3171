' Adds keyboard behaviour to one DataGridView: Enter, Tab and Right move to the next cell and wrap
' to the next row, Escape cancels a text edit, "." becomes the system decimal separator in numeric
' columns, and F12 opens a calendar for date columns. The constructor stores the grid and attaches
' all of these handlers. The Enter handling depends on fields written by grid events in turn:
' EditingControlShowing clears the Enter flag and hooks the editor, Editor_PreviewKeyDown records
' whether Enter was pressed, CellEndEdit records the edited cell, and CellEnter acts on these
' fields and then clears them.
Imports TallaVik
Partial Public Class Form
    Partial Public Class Control
        Partial Public Class __DataGr
            Partial Public Class __Eventos

                'mover derecha al pulsar ENTER
                Public Function MoverDerechaAlPulsarEnter(Optional ByVal DesdeColumna As Integer = 0, Optional ByVal HastaColumna As Integer = 0, Optional ByVal SaltarLasColumnasNoEditables As Boolean = False) As Boolean

                    Try
                        ' Stores the column range to cycle through (0 for HastaColumna means up to
                        ' the last column) and resets the remembered edited cell.
                        If Not _DataGr Is Nothing Then

                            _CeldaEditadaFila = -1
                            _CeldaEditadaColumna = -1
                            _columnaEditarInicial = DesdeColumna
                            _columnaEditarFinal = HastaColumna
                            _saltarColumnasNoEditables = SaltarLasColumnasNoEditables

                            ' Removing before adding keeps a single copy of each handler when this
                            ' is called again after the constructor; removing a handler that is
                            ' not attached has no effect.
                            RemoveHandler _DataGr.CellEndEdit, AddressOf Me.CellEndEdit
                            RemoveHandler _DataGr.CellEnter, AddressOf Me.CellEnter
                            RemoveHandler _DataGr.KeyDown, AddressOf Me.KeyDown
                            RemoveHandler _DataGr.EditingControlShowing, AddressOf Me.EditingControlShowing
                            AddHandler _DataGr.CellEndEdit, AddressOf Me.CellEndEdit
                            AddHandler _DataGr.CellEnter, AddressOf Me.CellEnter
                            AddHandler _DataGr.KeyDown, AddressOf Me.KeyDown
                            AddHandler _DataGr.EditingControlShowing, AddressOf Me.EditingControlShowing
                            Return True
                        Else
                            MsgBox("No se ha iniciado el objeto PelvaRa.Windows.Controls.DataGr.Eventos")
                            Return False
                        End If
                    Catch ex As Exception
                        MostrarError(ex, "")
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Moves Tab and Right past the end of the column range to the first column of the
                ''' range on the next row, and turns Enter into a Tab.
                ''' </summary>
                Private Sub KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
                    Try
                        If _DataGr.CurrentCell Is Nothing Then Exit Sub
                        Select Case e.KeyCode
                            Case Keys.Tab, Keys.Right
                                ' Shift+Tab keeps the grid's own backward move.
                                If e.KeyCode = Keys.Tab AndAlso e.Shift Then Exit Sub

                                Dim columnasEditablesPrimera As Integer = _DataGr.CurrentCell.ColumnIndex + 1
                                Dim columnasEditablesUltima As Integer = _DataGr.ColumnCount - 1
                                ' Example: with 6 columns (last index 5), HastaColumna 3 ends the
                                ' range at 3, while HastaColumna 0 or 8 keeps 5.
                                If _columnaEditarFinal > 0 Then If _columnaEditarFinal < columnasEditablesUltima Then columnasEditablesUltima = _columnaEditarFinal
                                Dim columnasEditablesAnterior As Integer = _columnaEditarInicial

                                ' Example with range 1 to 3: Tab on column 3 of row 4 moves to
                                ' column 1 of row 5. On the last row there is no next row, and the
                                ' indexer's exception is swallowed by the empty Catch.
                                If _DataGr.CurrentCell.ColumnIndex >= columnasEditablesUltima Then
                                    _DataGr.CurrentCell = _DataGr(columnasEditablesAnterior, _DataGr.CurrentRow.Index + 1)
                                    columnasEditablesPrimera = columnasEditablesAnterior
                                    ' Handled stops the grid from stepping again from the cell
                                    ' just chosen.
                                    e.Handled = True
                                End If
                                ' columnasEditablesPrimera is the column the key will land on; if
                                ' it is read-only, another Tab is queued, and because that Tab
                                ' comes back through this handler, a run of read-only columns is
                                ' passed one column at a time.
                                If _saltarColumnasNoEditables And Not _DataGr.ReadOnly Then
                                    If _DataGr.Columns(columnasEditablesPrimera).ReadOnly Then
                                        SendKeys.Send("{TAB}")
                                    End If
                                End If

                            Case Keys.Return
                                ' Enter outside the editor becomes Tab, and Handled suppresses the
                                ' grid's usual move down.
                                SendKeys.Send("{TAB}")
                                e.Handled = True

                        End Select
                    Catch ex As Exception
                    End Try
                End Sub

                ''' <summary>
                ''' Moves one cell right, or to column 0 of the next row from the last column; it
                ''' returns False when the move throws, such as on the last row.
                ''' </summary>
                Private Function PasaSiguienteCelda(Columna As Integer, Fila As Integer) As Boolean
                    Try
                        If Columna = _DataGr.ColumnCount - 1 Then
                            _DataGr.CurrentCell = _DataGr(0, Fila + 1)
                        Else
                            _DataGr.CurrentCell = _DataGr(Columna + 1, Fila)
                        End If
                        Return True
                    Catch ex As Exception
                        Return False
                    End Try
                End Function

                Private Sub CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
                    Try
                        ' Recorded for CellEnter, which checks whether the next cell entered lies
                        ' straight below this one.
                        _CeldaEditadaFila = e.RowIndex
                        _CeldaEditadaColumna = e.ColumnIndex
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                End Sub

                Private Sub CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
                    Try
                        ' When Enter commits an edit, the grid itself moves down one row.
                        ' Entering the cell straight below the one just edited after an Enter
                        ' in its editor means that move happened (Down or a click there are
                        ' left alone), so Up then Right lands to the right of the edited cell.
                        ' Example: an edit ends at row 2, column 1, the grid enters row 3,
                        ' column 1, and the keys bring it to row 2, column 2.
                        If _enterEnEdicion And _CeldaEditadaFila = (e.RowIndex - 1) And _CeldaEditadaColumna = e.ColumnIndex Then
                            SendKeys.Send("{UP}")
                            SendKeys.Send("{RIGHT}")
                        End If
                        ' Cleared on every cell entry, so a recorded edit applies only to the
                        ' first cell entered after it.
                        _CeldaEditadaFila = -1
                        _CeldaEditadaColumna = -1
                        _enterEnEdicion = False
                    Catch ex As Exception
                    End Try
                End Sub

                Private Sub EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
                    ' TryCast gives Nothing for editors that are not text boxes, so the Escape
                    ' handler follows only text cells; reassigning this field also moves its
                    ' Handles wiring to the new control.
                    cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
                    _enterEnEdicion = False
                    ' The grid reuses its editors, so the handler is attached only once.
                    RemoveHandler e.Control.PreviewKeyDown, AddressOf Me.Editor_PreviewKeyDown
                    AddHandler e.Control.PreviewKeyDown, AddressOf Me.Editor_PreviewKeyDown
                End Sub
                ''' <summary>
                ''' Records whether the last key pressed in the cell editor was Enter.
                ''' </summary>
                Private Sub Editor_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
                    ' Any other key resets the flag, so only an Enter pressed last in the editor
                    ' counts.
                    _enterEnEdicion = (e.KeyCode = Keys.Return)
                End Sub

                'comprobar separador decimal
                Public Function ComprobarSeparadorDecimal() As Boolean
                    Try
                        ' The handler goes on the form that holds the grid; if the grid is not on
                        ' a form yet, FindForm is Nothing, this throws, and the method returns
                        ' False.
                        AddHandler _DataGr.FindForm.KeyPress, AddressOf Me.Formulario_KeyPress
                        Return True
                    Catch ex As Exception
                        MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                Private Sub Formulario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
                    Try

                        Dim separadorDecimal As String = SYS_SeparadorDecimal
                        ' There is nothing to swap when the separator is unknown or already ".".
                        If separadorDecimal = "" Then Exit Sub
                        If separadorDecimal = "." Then Exit Sub
                        If e.KeyChar = "." Then
                            If _DataGr IsNot Nothing Then
                                If _DataGr.ContainsFocus Then

                                    ' Only Decimal, Double and Single columns are changed; a
                                    ' column with no ValueType gives TypeCode.Empty and is left
                                    ' alone.
                                    Select Case Type.GetTypeCode(_DataGr.Columns(_DataGr.CurrentCell.ColumnIndex).ValueType)
                                        Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                                            ' Changing KeyChar replaces the typed character.
                                            ' Example: with separator "," a "." typed in a Double
                                            ' column is entered as ",".
                                            e.KeyChar = CChar(separadorDecimal)
                                        Case Else
                                    End Select

                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End Sub
                'Boton Escape
                Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cellTextBox.KeyPress
                    If Convert.ToInt32(e.KeyChar) = 27 Then
                        ' CancelEdit drops the value being typed and puts back the cell's previous
                        ' value.
                        _DataGr.CancelEdit()
                    End If
                End Sub


#Region "F12-Abrir Calendario"
                ''' <summary>
                ''' The instance and shared versions attach the same shared handler, which reads the
                ''' grid from sender; neither removes an earlier copy, so repeated calls stack
                ''' handlers.
                ''' </summary>
                Public Function ColocarEventosF12() As Boolean
                    Try
                        AddHandler _DataGr.KeyDown, AddressOf __PulsarF12
                        Return True
                    Catch ex As Exception
                        Return False
                    End Try
                End Function
                Public Shared Function __ColocarEventosF12(ByRef DataGr As System.Windows.Forms.DataGridView) As Boolean
                    Try
                        AddHandler DataGr.KeyDown, AddressOf __PulsarF12
                        Return True
                    Catch ex As Exception
                        Return False
                    End Try
                End Function
                Private Shared Sub __PulsarF12(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
                    Try
                        Select Case e.KeyCode
                            Case System.Windows.Forms.Keys.F12
                                Dim DataGr As System.Windows.Forms.DataGridView = sender
                                ' With no current cell this throws, and the empty Catch ignores
                                ' the key.
                                Dim columna As Integer = DataGr.CurrentCell.ColumnIndex
                                ' Read-only cells are left unchanged.
                                If DataGr.CurrentCell.ReadOnly Then Exit Sub
                                Select Case System.Type.GetTypeCode(DataGr.Columns(columna).ValueType)
                                    Case TypeCode.DateTime
                                        Dim fec As String = ""
                                        ' The cell is set to the string fec only when
                                        ' Util.MostrarCalendario returns True.
                                        If Util.MostrarCalendario(fec) Then DataGr.CurrentCell.Value = fec
                                    Case Else
                                End Select

                            Case Else
                        End Select
                    Catch ex As Exception
                    End Try
                End Sub
#End Region

                ''' <summary>
                ''' Stores the grid and sets the range to 0 to 0, meaning the full width, then
                ''' attaches the F12, decimal separator and Enter handlers in that order.
                ''' </summary>
                Public Sub New(ByRef DataGr As System.Windows.Forms.DataGridView)
                    Try
                        _DataGr = DataGr
                        _columnaEditarInicial = 0
                        _columnaEditarFinal = 0
                        'temporal
                        ColocarEventosF12()
                        ' The grid should already be on a form here; otherwise this reports an
                        ' error and only the other handlers are attached.
                        ComprobarSeparadorDecimal()
                        ' Calling MoverDerechaAlPulsarEnter again later with a column range
                        ' replaces these settings without doubling its handlers.
                        MoverDerechaAlPulsarEnter()
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                End Sub


            End Class
        End Class
    End Class
End Class
