' Edits the nodes, bars and parameters of the ClEstructura in Estr, one tab each: nodes and
' parameters in editable grids, bars in a list view plus a set of text boxes. Accion picks the
' first tab and Elemento the first bar or row, so both and Estr must be set before the form loads.
' Tab changes, F5 and the list buttons all go through RellenaLista, which rebuilds the view of the
' current tab. Grid edits raise a dirty flag per grid, and ComprobarCambios or
' ComprobarCambiosParametros offer to save through NudosGrabar or ParametrosGrabar before any
' reload, edit-mode toggle or close, where Cancel stops the action. Bars are written straight into
' Estr.ColBarras by the save button, which then rewrites that bar's list-view line.
Imports MITEVEX
Imports TallaVik
Imports STR.ModDibujo
Imports STR.ModSubs

Public Class FNudosBarras

    ''' <summary>
    ''' Structure being edited; every handler dereferences it, so it must be assigned before the
    ''' form is shown.
    ''' </summary>
    Public Estr As ClEstructura
    ''' <summary>
    ''' Start mode read in Load: 0 or 1 opens the nodes tab, 2 the bars tab, 3 the parameters tab;
    ''' any other value loads no list at start.
    ''' </summary>
    Public Accion As Integer
    ''' <summary>
    ''' 1-based bar, node or parameter number. With Accion 2 it is put in the bar box; the list
    ''' methods clamp it to the collection count and select row Elemento - 1.
    ''' </summary>
    Public Elemento As Integer

    ''' <summary>
    ''' Dirty flags for the two grids, raised by the CellEndEdit handlers and cleared through
    ''' CambiosEnNudos, CambiosEnParametros and the save methods.
    ''' </summary>
    Private _NudosHayCambios As Boolean
    Private _ParametrosHayCambios As Boolean

    ''' <summary>
    ''' Closing is cancelled when either check returns False, which happens on Cancel or on a failed
    ''' save. Otherwise node coordinates are evaluated again with the parameters and Estr.VA, and
    ''' the edit toggle is stored in the settings.
    ''' </summary>
    Private Sub FNudosBarras_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            'NOTA: Hay que impedir el cierre si se está editando y darle la opción de grabar los cambios
            If Not ComprobarCambios() OrElse Not ComprobarCambiosParametros() Then
                e.Cancel = True
            Else
                Estr.ColNudos.EvaluarCoodenadas(Estr.Parametros, Estr.VA)
                My.Settings._CoordenadasNudosEditar = TSB_NudosEditar.Checked
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Enter on the form moves focus on through the library's Tab helper; F5 evaluates coordinates
    ''' again, passing Nothing where closing passes Estr.VA, and rebuilds the current tab.
    ''' Exceptions are ignored here.
    ''' </summary>
    Private Sub FNudosBarras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If TypeOf sender Is Button Then Exit Sub
                    MITEVEX.Form.__Eventos.KeyDown_TabConEnter(e)
                    e.Handled = True

                Case Keys.F5
                    Estr.ColNudos.EvaluarCoodenadas(Estr.Parametros, Nothing)
                    RellenaLista()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Translation runs only when Idioma is 1. The bar headers are built before any tab is chosen
    ''' because bar lines are filled column by column in PonLineaBarra.
    ''' </summary>
    Private Sub FNudosBarras_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If Estr.Sesion.Idioma = 1 Then
                Traduce(Me, False)
            End If
            EncabezamientosLV()

            Select Case Accion
                Case 0, 1
                    ' Setting SelectedIndex raises SelectedIndexChanged, and so RellenaLista, only
                    ' when the index actually changes; the explicit call below covers the case
                    ' where tab 0 is already selected.
                    TabControl1.SelectedIndex = 0
                    ListadoNudos()

                Case 2
                    TabControl1.SelectedIndex = 1
                    If Elemento > 0 Then
                        ' Putting the number in _tb_0 raises _tb_0_TextChanged, which loads that
                        ' bar into the editor.
                        _tb_0.Text = Format(Elemento, "")
                    End If

                Case 3
                    TabControl1.SelectedIndex = 2
                    ListadoParametros()
            End Select
            CrearColumnas()
            ' Restoring the toggle raises TSB_Editar_CheckedChanged when the value differs, and
            ' that handler sets the read-only state of the expression columns.
            TSB_NudosEditar.Checked = My.Settings._CoordenadasNudosEditar
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Columns are created only while a grid has none, so later calls from the toggle handlers do
    ''' nothing here. Node grid: column 0 is the number, 1 to 3 the coordinate expressions (editable
    ''' in edit mode), 4 to 6 the evaluated coordinates. Returns True, or False after reporting an
    ''' error.
    ''' </summary>
    Function CrearColumnas() As Boolean
        Try
            If StrGrNudos.StrGr.ColumnCount = 0 Then
                StrGrNudos.StrGr.Columns.Add("Nudo", "Nudo")
                StrGrNudos.StrGr.Columns.Add("sX", "Expr.X")
                StrGrNudos.StrGr.Columns.Add("sY", "Expr.Y")
                StrGrNudos.StrGr.Columns.Add("sZ", "Expr.Z")
                StrGrNudos.StrGr.Columns.Add("X", "X")
                StrGrNudos.StrGr.Columns.Add("Y", "Y")
                StrGrNudos.StrGr.Columns.Add("Z", "Z")
                StrGrNudos.StrGr.Columns(0).ValueType = Type.GetType("System.Integer")
                StrGrNudos.StrGr.Columns(1).ValueType = Type.GetType("System.String")
                StrGrNudos.StrGr.Columns(2).ValueType = Type.GetType("System.String")
                StrGrNudos.StrGr.Columns(3).ValueType = Type.GetType("System.String")
                StrGrNudos.StrGr.Columns(4).ValueType = Type.GetType("System.Double")
                StrGrNudos.StrGr.Columns(5).ValueType = Type.GetType("System.Double")
                StrGrNudos.StrGr.Columns(6).ValueType = Type.GetType("System.Double")

                StrGrNudos.StrGr.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrNudos.StrGr.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrNudos.StrGr.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrNudos.StrGr.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrNudos.StrGr.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrNudos.StrGr.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrNudos.StrGr.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Yellow marks the columns the user can never type in: the node number and the
                ' values computed from expressions.
                StrGrNudos.StrGr.Columns(0).DefaultCellStyle.BackColor = Color.Yellow : StrGrNudos.StrGr.Columns(0).ReadOnly = True
                StrGrNudos.StrGr.Columns(1).ReadOnly = Not TSB_NudosEditar.Checked
                StrGrNudos.StrGr.Columns(2).ReadOnly = Not TSB_NudosEditar.Checked
                StrGrNudos.StrGr.Columns(3).ReadOnly = Not TSB_NudosEditar.Checked
                StrGrNudos.StrGr.Columns(4).DefaultCellStyle.BackColor = Color.Yellow : StrGrNudos.StrGr.Columns(4).ReadOnly = True
                StrGrNudos.StrGr.Columns(5).DefaultCellStyle.BackColor = Color.Yellow : StrGrNudos.StrGr.Columns(5).ReadOnly = True
                StrGrNudos.StrGr.Columns(6).DefaultCellStyle.BackColor = Color.Yellow : StrGrNudos.StrGr.Columns(6).ReadOnly = True

            End If

            ' Parameter grid: name and expression are editable in edit mode, and the computed
            ' value is always read-only.
            If StrGrParametros.StrGr.ColumnCount = 0 Then
                StrGrParametros.StrGr.Columns.Add("Parametro", "Parámetro")
                StrGrParametros.StrGr.Columns.Add("Expresion", "Expresión")
                StrGrParametros.StrGr.Columns.Add("Valor", "Valor")
                StrGrParametros.StrGr.Columns(0).ValueType = Type.GetType("System.String")
                StrGrParametros.StrGr.Columns(1).ValueType = Type.GetType("System.String")
                StrGrParametros.StrGr.Columns(2).ValueType = Type.GetType("System.Double")
                StrGrParametros.StrGr.Columns(0).ReadOnly = Not TSB_ParamEditar.Checked
                StrGrParametros.StrGr.Columns(1).ReadOnly = Not TSB_ParamEditar.Checked
                StrGrParametros.StrGr.Columns(2).ReadOnly = True
                StrGrParametros.StrGr.Columns(2).DefaultCellStyle.BackColor = Color.Yellow
                StrGrParametros.StrGr.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Bar number decides the action: 0 or less is rejected, Count + 1 appends a new bar, anything
    ''' higher is rejected and the box is reset to the next free number, and 1 to Count edits in
    ''' place. With 5 bars, typing 6 creates bar 6 while typing 8 reports that bar 6 is not defined
    ''' yet and puts 6 in the box.
    ''' </summary>
    Private Sub BBarraGrabar_Click(sender As Object, e As EventArgs) Handles BBarraGrabar.Click
        Try
            Dim elem As Integer = _tb_0.Text.A_Integer(False)
            Dim NNeg As Integer = _tb_1.Text.A_Integer(False)
            Dim NPos As Integer = _tb_2.Text.A_Integer(False)
            Dim I As Integer
            ' End node numbers are compared only with the node count here.
            If NNeg > Estr.ColNudos.Count Or NPos > Estr.ColNudos.Count Then
                MsgBox("Asignación de nudos erronea.")
                Exit Sub
            End If
            Select Case elem

                Case Is <= 0
                    MsgBox("No es una barra válida")
                    _tb_0.Focus()
                    Exit Sub

                Case Is = Estr.ColBarras.Count + 1
                    'Antes de crear hay que asegurarse de que los nudos existen
                    If Not Estr.ColBarras.Add(NNeg, NPos, 0, 0, 0, 0, 0, "", "", 0, 0, 0, 0, 1, "") Then
                        MsgBox("No se creó la barra")
                        Exit Sub
                    End If
                    Estr.Barra_CalcLongitud(Estr.ColBarras.Count)

                Case Is > Estr.ColBarras.Count + 1
                    MsgBox("Aún no ha definido la barra " & Estr.ColBarras.Count + 1)
                    _tb_0.Text = Format(Estr.ColBarras.Count + 1)
                    _tb_0.Focus()
                    Exit Sub
            End Select
            ' Past the Select, elem lies between 1 and the bar count, the new bar included.
            Dim BB As CBarra = Estr.ColBarras(elem)
            BB.NNeg = NNeg
            BB.NPos = NPos
            ' Keeps NNeg not greater than NPos: entering 7 and 3 stores NNeg = 3 and NPos = 7.
            If BB.NPos < BB.NNeg Then 'Los ponemos en orden
                I = BB.NPos
                BB.NPos = BB.NNeg
                BB.NNeg = I
            End If
            BB.Seccion = _tb_3.Text.A_Integer(False)
            BB.Mate = _tb_4.Text.A_Integer(False)
            ' Length is recomputed only after both end nodes are assigned, since it depends on
            ' them.
            BB.L = Estr.Barra_CalcLongitud(elem)
            ' Box holds degrees and the bar stores radians: 90 becomes π/2; _tb_0_TextChanged
            ' converts back.
            BB.Incl = _tb_5.Text.A_Double(False) * Math.PI / 180
            BB.AnchoTributario = _tb_6.Text.A_Double(False)
            BB.Nombre = _tb_7.Text
            ' Exactly one of these four tests holds: 3 both ends hinged, 1 only c_rot_nd, 2 only
            ' C_rot_nf, 0 rigid; _tb_0_TextChanged reads the same codes.
            If c_rot_nd.Checked And C_rot_nf.Checked Then BB.Rotula = 3 ' Articulada
            If c_rot_nd.Checked And C_rot_nf.Checked = False Then BB.Rotula = 1 ' Rotula derecha
            If c_rot_nd.Checked = False And C_rot_nf.Checked Then BB.Rotula = 2 ' Rotula izquierda
            If c_rot_nd.Checked = False And C_rot_nf.Checked = False Then BB.Rotula = 0 ' Rígida

            ' Type codes match those read in _tb_0_TextChanged; if no option is checked, Tipo
            ' keeps its earlier value.
            If _OTipo_0.Checked Then BB.Tipo = "-"
            If _OTipo_1.Checked Then BB.Tipo = "V"
            If _OTipo_2.Checked Then BB.Tipo = "P"
            If _OTipo_3.Checked Then BB.Tipo = "MV"
            If _OTipo_4.Checked Then BB.Tipo = "MH"
            If _OTipo_5.Checked Then BB.Tipo = "L"
            If _OTipo_6.Checked Then BB.Tipo = "F"
            If _OTipo_7.Checked Then BB.Tipo = "VO"

            BB.Betay = _tb_8.Text.A_Double(False)
            BB.Betaz = _tb_9.Text.A_Double(False)
            ' Eccentricities are kept only while their boxes are visible, which the hinge handlers
            ' tie to the checkboxes when Estr.UsarExcentricidadRotulas is set; otherwise they are
            ' stored as 0. Visible also reads False while a containing control is hidden.
            If TExcNNeg.Visible Then
                BB.ExcNNeg = TExcNNeg.Text.A_Double(False)
            Else
                BB.ExcNNeg = 0
            End If
            If TExcNPos.Visible Then
                BB.ExcNPos = TExcNPos.Text.A_Double(False)
            Else
                BB.ExcNPos = 0
            End If
            BB.K_I = _tb_10.Text.A_Double(False) 'INERXI
            ' For a new bar the list still has one line fewer than the bars, so PonLineaBarra
            ' appends a line instead of rewriting one.
            PonLineaBarra(elem)
            Estr.HayCambios = True
            BB = Nothing

            ' Moving to the next number raises _tb_0_TextChanged, which loads that bar or, for
            ' Count + 1, sets up a blank new bar.
            _tb_0.Text = Format(elem + 1)
            _tb_0.Focus()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Ib is 1-based: when it equals the line count + 1 a line is appended, otherwise line Ib - 1
    ''' is reused. Clearing SubItems also drops the first column, so Text is set again before the 12
    ''' subitems are added in the header order of EncabezamientosLV. A larger Ib fails on indexing
    ''' and is reported.
    ''' </summary>
    Private Function PonLineaBarra(ByRef Ib As Integer) As Boolean
        Try
            'hay que saber si ya hay una linea con ese nudo
            Dim Linea As ListViewItem
            If Ib = LvBarras.Items.Count + 1 Then
                Linea = LvBarras.Items.Add("")
            Else
                Linea = LvBarras.Items(Ib - 1)
                Linea.SubItems.Clear()
            End If
            Linea.Text = Format(Ib)
            With Estr.ColBarras(Ib)
                Linea.SubItems.Add(Format(.NNeg))
                Linea.SubItems.Add(Format(.NPos))
                Linea.SubItems.Add(Format(.Seccion))
                Linea.SubItems.Add(Format(.Mate))
                Linea.SubItems.Add(Format(.Rotula))
                ' Inclination is shown here in radians, unlike the degree value in the editor box.
                Linea.SubItems.Add(Format(.Incl))
                Linea.SubItems.Add(Format(.AnchoTributario))
                Linea.SubItems.Add(Format(.Nombre))
                Linea.SubItems.Add(Format(.Tipo))
                Linea.SubItems.Add(Format(.Betay))
                Linea.SubItems.Add(Format(.Betaz))
                Linea.SubItems.Add(Format(.K_I))

            End With
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Saves or discards pending grid edits first; on Cancel the grid is left as it is and False is
    ''' returned. The row to select is the current cell if there is one, otherwise Elemento - 1,
    ''' which gives no selection when Elemento is 0. Rows are rebuilt from the 1-based node
    ''' collection, and the dirty flag is cleared afterwards.
    ''' </summary>
    Private Function ListadoNudos() As Boolean
        '_______________________________________________________________

        Try
            If Not ComprobarCambios() Then
                Exit Function
            End If
            If Elemento > Estr.ColNudos.Count Then Elemento = Estr.ColNudos.Count
            Dim Fila As Integer = Elemento - 1
            Dim Columa As Integer = -1

            ' A single row is taken to be only the new-entry row at the bottom, the same row that
            ' NudosGrabar skips with its Count - 2 bound.
            If StrGrNudos.StrGr.Rows.Count > 1 Then
                If Not StrGrNudos.StrGr.CurrentCell Is Nothing Then
                    Fila = StrGrNudos.StrGr.CurrentCell.RowIndex
                    Columa = StrGrNudos.StrGr.CurrentCell.ColumnIndex
                End If
            End If
            StrGrNudos.StrGr.Rows.Clear()
            With Estr.ColNudos
                For i As Integer = 1 To .Count
                    Dim ND As CNudo = .Item(i)
                    StrGrNudos.StrGr.Rows.Add()
                    StrGrNudos.StrGr(0, i - 1).Value = i
                    StrGrNudos.StrGr(1, i - 1).Value = ND.ExprX
                    StrGrNudos.StrGr(2, i - 1).Value = ND.ExprY
                    StrGrNudos.StrGr(3, i - 1).Value = ND.ExprZ
                    StrGrNudos.StrGr(4, i - 1).Value = ND.X
                    StrGrNudos.StrGr(5, i - 1).Value = ND.Y
                    StrGrNudos.StrGr(6, i - 1).Value = ND.Z
                    ND = Nothing
                Next
            End With
            TSL_Info.Text = Format(Estr.ColNudos.Count) & " nudos"
            ' Refilling the cells in code leaves the grid equal to the collection, so the flag and
            ' buttons are reset to the unchanged state.
            CambiosEnNudos(False)
            If Fila >= 0 Then
                ' Without a remembered column the whole row is selected and the cursor goes to the
                ' X expression column.
                If Columa < 0 Then
                    StrGrNudos.StrGr.Rows(Fila).Selected = True
                    Columa = 1
                End If
                StrGrNudos.StrGr.CurrentCell = StrGrNudos.StrGr(Columa, Fila)
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as ListadoNudos for the 0-based Estr.Parametros list; when it is Nothing the
    ''' grid is just emptied. Each value is computed by CParametro.Valor against the whole list.
    ''' </summary>
    Private Function ListadoParametros() As Boolean
        '_______________________________________________________________

        Try
            If Not ComprobarCambiosParametros() Then
                Exit Function
            End If

            If Estr.Parametros Is Nothing Then
                StrGrParametros.StrGr.Rows.Clear()
                Return True
            End If
            If Elemento > Estr.Parametros.Count Then Elemento = Estr.Parametros.Count
            Dim Fila As Integer = Elemento - 1
            Dim Columa As Integer = -1

            If StrGrParametros.StrGr.Rows.Count > 1 Then
                If Not StrGrParametros.StrGr.CurrentCell Is Nothing Then
                    Fila = StrGrParametros.StrGr.CurrentCell.RowIndex
                    Columa = StrGrParametros.StrGr.CurrentCell.ColumnIndex
                End If
            End If
            StrGrParametros.StrGr.Rows.Clear()
            With Estr.Parametros
                For i As Integer = 0 To .Count - 1
                    Dim ND As CParametro = .Item(i)
                    StrGrParametros.StrGr.Rows.Add()
                    StrGrParametros.StrGr(0, i).Value = ND.Parametro
                    StrGrParametros.StrGr(1, i).Value = ND.Expresion
                    StrGrParametros.StrGr(2, i).Value = ND.Valor(Estr.Parametros, 0)
                    ND = Nothing
                Next
            End With
            TSL_Info.Text = Format(Estr.Parametros.Count) & " parámetros"
            CambiosEnParametros(False)
            If Fila >= 0 Then
                ' A remembered row past the last parameter, for example row 3 with 3 parameters,
                ' leaves without setting a current cell and returns False.
                If Fila > Estr.Parametros.Count - 1 Then Exit Function
                If Columa < 0 Then
                    StrGrParametros.StrGr.Rows(Fila).Selected = True
                    Columa = 1
                End If
                StrGrParametros.StrGr.CurrentCell = StrGrParametros.StrGr(Columa, Fila)
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Bar number comes from _tb_0; numbers outside 1 to Count are ignored without a message. After
    ''' the confirmed removal the list is rebuilt, which also empties the bar box.
    ''' </summary>
    Private Function BorrarBarraActual() As Boolean

        Dim elem As Integer
        Try
            elem = _tb_0.Text.A_Integer(False)
            If elem <= 0 Or elem > Estr.ColBarras.Count Then Exit Function
            If MsgBox("¿Está seguro de que desea borrar la barra " & elem & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Estr.ColBarras.Remove(elem, Estr)
                Estr.HayCambios = True
                ListadoBarras()
            Else
                Util.DarMensaje("Cancelado")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Emptying _tb_0 first clears the editor fields through its TextChanged handler. For each i an
    ''' item is added and then PonLineaBarra(i) sees i lines, not i + 1, so it fills that same item
    ''' instead of adding another.
    ''' </summary>
    Private Function ListadoBarras() As Boolean
        Dim linea As ListViewItem
        Try
            LvBarras.Items.Clear()
            _tb_0.Text = ""

            With Estr.ColBarras
                For i As Integer = 1 To .Count
                    linea = LvBarras.Items.Add(Format(i))
                    PonLineaBarra(i)
                Next
            End With
            TSL_Info.Text = (Estr.ColBarras.Count) & " barras"
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' c_rot_nd goes with the NNeg eccentricity box and C_rot_nf with the NPos one; the preview is
    ''' redrawn at each change.
    ''' </summary>
    Private Sub c_rot_nd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_rot_nd.CheckedChanged
        Try
            PictBarra.Invalidate()
            If Estr.UsarExcentricidadRotulas Then
                TExcNNeg.Visible = c_rot_nd.Checked
                _LExc_0.Visible = c_rot_nd.Checked
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the hinge diagram for the bar in _tb_0 using its stored length; 0 and a new bar number
    ''' draw nothing, and drawing errors are ignored.
    ''' </summary>
    Private Sub PictBarra_Paint(sender As Object, e As PaintEventArgs) Handles PictBarra.Paint
        Try
            Dim nb As Integer = _tb_0.Text.A_Integer(False)
            If nb <> 0 And nb <= Estr.ColBarras.Count Then
                Dim L As Double = Estr.ColBarras(nb).L
                DibRotulas(e.Graphics, L, PictBarra, c_rot_nd, C_rot_nf, TExcNNeg, TExcNPos)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub C_rot_nf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_rot_nf.CheckedChanged
        Try
            PictBarra.Invalidate()
            If Estr.UsarExcentricidadRotulas Then
                TExcNPos.Visible = C_rot_nf.Checked
                _LExc_1.Visible = C_rot_nf.Checked
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the materials screen from either label.
    ''' </summary>
    Private Sub _ptl_4_Click(sender As Object, e As EventArgs) Handles LMaterial.Click, _ptl_4.Click
        Estr.MostrarPantallaMateriales()

    End Sub

    ''' <summary>
    ''' Opens the section list from either label.
    ''' </summary>
    Private Sub LSeccion_Click(sender As Object, e As EventArgs) Handles LSeccion2.Click, LSeccion.Click
        Estr.MostrarListaSecciones()
    End Sub


    ''' <summary>
    ''' Copying the item text into _tb_0 loads that bar into the editor through _tb_0_TextChanged.
    ''' </summary>
    Private Sub LvBarras_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvBarras.SelectedIndexChanged
        Try
            If LvBarras.SelectedItems.Count > 0 Then
                _tb_0.Text = LvBarras.SelectedItems(0).Text
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Every editor box selects its whole text on entry, so typing replaces the old value.
    ''' </summary>
    Private Sub _tb_0_Enter(sender As Object, e As EventArgs) Handles _tb_10.Enter, _tb_9.Enter,
                                                                      _tb_8.Enter, _tb_7.Enter,
                                                                      _tb_6.Enter, _tb_5.Enter,
                                                                      _tb_4.Enter, _tb_3.Enter,
                                                                      _tb_2.Enter, _tb_1.Enter,
                                                                      _tb_0.Enter,
                                                                      TExcNPos.Enter, TExcNNeg.Enter

        Try
            Dim TB As TextBox = CType(sender, TextBox)
            TB.SelectAll()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Every editor box passes its keystrokes to the library's KeyPress_CorrigeComa.
    ''' </summary>
    Private Sub _tb_0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _tb_10.KeyPress, _tb_9.KeyPress,
                                                                                _tb_8.KeyPress, _tb_7.KeyPress,
                                                                                _tb_6.KeyPress, _tb_5.KeyPress,
                                                                                _tb_4.KeyPress, _tb_3.KeyPress,
                                                                                _tb_2.KeyPress, _tb_1.KeyPress,
                                                                                _tb_0.KeyPress, TExcNPos.KeyPress,
                                                                                TExcNNeg.KeyPress

        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)

    End Sub

    ''' <summary>
    ''' Clears fields 1 to 7, then stops when Ajustar_Rango fails for the range 0 to Count + 1 or
    ''' the number is not positive. For Count + 1 only beta y, beta z and K_I get the default 1;
    ''' hinge boxes, type options and eccentricities are not reset, so a new bar shows those of the
    ''' last bar loaded.
    ''' </summary>
    Private Sub _tb_0_TextChanged(sender As Object, e As EventArgs) Handles _tb_0.TextChanged
        Try
            _tb_1.Text = ""
            _tb_2.Text = ""
            _tb_3.Text = ""
            _tb_4.Text = ""
            _tb_5.Text = ""
            _tb_6.Text = ""
            _tb_7.Text = ""
            If Not Ajustar_Rango(_tb_0, 0, Estr.ColBarras.Count + 1) Then Exit Sub
            Dim elem As Integer = _tb_0.Text.A_Integer(False)
            If elem <= 0 Then Exit Sub
            If elem = Estr.ColBarras.Count + 1 Then
                _tb_8.Text = "1"
                _tb_9.Text = "1"
                _tb_10.Text = "1"   'INERXI
                Exit Sub
            End If

            'Barras
            LvBarras.FocusedItem = LvBarras.Items(elem - 1)

            With Estr.ColBarras(elem)
                _tb_1.Text = Format(.NNeg)
                _tb_2.Text = Format(.NPos)
                _tb_3.Text = Format(.Seccion)
                _tb_4.Text = Format(.Mate)
                ' Radians back to degrees with up to four decimals: 0.5235988 rad shows as 30.0.
                _tb_5.Text = Format(.Incl * 180 / Math.PI, "0.0###")
                _tb_6.Text = Format(.AnchoTributario)
                _tb_7.Text = .Nombre

                ' Codes outside 0 to 3 leave the checkboxes as they were. Setting them raises
                ' their CheckedChanged handlers, which update the eccentricity boxes and the
                ' preview.
                Select Case .Rotula
                    Case 1 'Rotula nudo derecho
                        c_rot_nd.Checked = True
                        C_rot_nf.Checked = False
                    Case 2  'Rotula nudo izquierdo
                        C_rot_nf.Checked = True
                        c_rot_nd.Checked = False
                    Case 3  'Rotulada
                        C_rot_nf.Checked = True
                        c_rot_nd.Checked = True
                    Case 0  ' Rigida
                        C_rot_nf.Checked = False
                        c_rot_nd.Checked = False
                End Select

                ' Takes both the short codes written by BBarraGrabar and long names, in any letter
                ' case; anything else selects option 0, stored as "-".
                Select Case UCase(.Tipo)
                    Case "V", "VIGA"
                        _OTipo_1.Checked = True
                    Case "P", "PILAR"
                        _OTipo_2.Checked = True
                    Case "MV", "MURO_V"
                        _OTipo_3.Checked = True
                    Case "MH", "MURO_H"
                        _OTipo_4.Checked = True
                    Case "L", "LOSA"
                        _OTipo_5.Checked = True
                    Case "VO", "VOLADIZO"
                        _OTipo_7.Checked = True
                    Case "F", "FICTICEA"
                        _OTipo_6.Checked = True
                    Case Else
                        _OTipo_0.Checked = True
                End Select

                _tb_8.Text = Format(.Betay)
                _tb_9.Text = Format(.Betaz)
                TExcNNeg.Text = Format(.ExcNNeg)
                TExcNPos.Text = Format(.ExcNPos)
                _tb_10.Text = Format(.K_I)

                LLongi.Text = "L=" & .L

            End With
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the section name and the Orden of its material; writing TMatSeccion raises
    ''' TMatSeccion_TextChanged, which shows that material's name.
    ''' </summary>
    Private Sub _tb_3_TextChanged(sender As Object, e As EventArgs) Handles _tb_3.TextChanged
        Try
            Dim elem As Integer = _tb_3.Text.A_Integer(False)
            LSeccion.Text = ""
            TMatSeccion.Text = ""
            If elem > 0 And Estr.ColSeccion.Count >= elem Then
                LSeccion.Text = Estr.ColSeccion(elem).Nombre
                If Estr.ColSeccion(elem).Material IsNot Nothing Then
                    TMatSeccion.Text = Estr.ColSeccion(elem).Material.Orden.ToString
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Section material row is shown only when the bar's own material number matches no material,
    ''' so the section's material takes its place.
    ''' </summary>
    Private Sub _tb_4_TextChanged(sender As Object, e As EventArgs) Handles _tb_4.TextChanged
        Try
            Dim elem As Integer = _tb_4.Text.A_Integer(False)
            LMaterial.Text = ""
            If elem > 0 And Estr.ColSeccion.Materiales.Count >= elem Then
                LMaterial.Text = Estr.ColSeccion.Materiales(elem).Nombre
            End If
            Dim visible As Boolean = (LMaterial.Text = "")
            LLMatSeccion.Visible = visible
            LMatSeccion.Visible = visible
            TMatSeccion.Visible = visible
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' 13 columns in the same order as the text and 12 subitems written by PonLineaBarra; Nombre
    ''' and Tipo use the overload with an empty key.
    ''' </summary>
    Private Function EncabezamientosLV() As Boolean

        Try
            LvBarras.Columns.Clear()
            LvBarras.Columns.Add("Barra", 90)
            LvBarras.Columns.Add("Del nudo", 90, HorizontalAlignment.Right)
            LvBarras.Columns.Add("Al nudo", 90, HorizontalAlignment.Right)
            LvBarras.Columns.Add("Sección", 90, HorizontalAlignment.Right)
            LvBarras.Columns.Add("Material", 90, HorizontalAlignment.Right)
            LvBarras.Columns.Add("Rótulas", 90, HorizontalAlignment.Right)
            LvBarras.Columns.Add("Giro(x)", 90, HorizontalAlignment.Right)
            LvBarras.Columns.Add("Ancho tributario", 100, HorizontalAlignment.Right)
            LvBarras.Columns.Add("", "Nombre", 100)
            LvBarras.Columns.Add("", "Tipo", 100)
            LvBarras.Columns.Add("Beta y", 90, HorizontalAlignment.Right)
            LvBarras.Columns.Add("Beta z", 90, HorizontalAlignment.Right)
            LvBarras.Columns.Add("Kr_I", 90, HorizontalAlignment.Right)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Each tab change reloads that tab, so pending grid edits are checked on the way.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        RellenaLista()
    End Sub

    ''' <summary>
    ''' Returns the result of the list method for the current tab, or False for any other index.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Try
            Select Case TabControl1.SelectedIndex
                Case 0
                    RellenaLista = ListadoNudos()
                Case 1
                    RellenaLista = ListadoBarras()
                Case 2
                    RellenaLista = ListadoParametros()
            End Select

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        StrGrNudos.StrGr.CopiarListado(False, False)
    End Sub

    ''' <summary>
    ''' All three close buttons mark the structure as changed before closing, and FormClosing then
    ''' checks pending edits.
    ''' </summary>
    Private Sub TSB_NudosCerrar_Click(sender As Object, e As EventArgs) Handles TSB_BarrasCerrar.Click, TSB_NudosCerrar.Click, TSB_ParamCerrar.Click
        Try
            Estr.HayCambios = True
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Coordinates are evaluated again, with Nothing as the second argument, before the current tab
    ''' is rebuilt.
    ''' </summary>
    Private Sub TSB_Lista_Click(sender As Object, e As EventArgs) Handles TSB_BarrasLista.Click, TSB_ParamLista.Click, TSB_Lista.Click
        Estr.ColNudos.EvaluarCoodenadas(Estr.Parametros, Nothing)
        RellenaLista()
    End Sub

    Private Sub TSB_BarrasCopiar_Click(sender As Object, e As EventArgs) Handles TSB_BarrasCopiar.Click
        MITEVEX.Form.Control.LV.Copiar(LvBarras, True, False)
    End Sub

    Private Sub TSB_BarrasBorrar_Click(sender As Object, e As EventArgs) Handles TSB_BarrasBorrar.Click
        Try
            BorrarBarraActual()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Any finished cell edit counts as a change, even if the value is the same.
    ''' </summary>
    Private Sub StrGrNudos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrNudos.CellEndEdit
        CambiosEnNudos(True)
    End Sub

    Private Sub StrGrParametros_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrParametros.CellEndEdit
        CambiosEnParametros(True)
    End Sub

    ''' <summary>
    ''' Pending edits enable Save and disable Delete; the row-delete handlers read that Enabled
    ''' state, so rows are only deleted while the grid matches the list.
    ''' </summary>
    Private Function CambiosEnParametros(Valor As Boolean) As Boolean
        Try
            _ParametrosHayCambios = Valor
            TSB_ParamGrabar.Enabled = Valor
            TSB_ParamBorrar.Enabled = Not Valor
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    Private Function CambiosEnNudos(Valor As Boolean) As Boolean
        Try
            _NudosHayCambios = Valor
            TSB_NudosGrabar.Enabled = Valor
            TSB_NudosBorrar.Enabled = Not Valor
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Grid's own row removal is always cancelled; rows go only through the collection when edit
    ''' mode is on and no edits are pending. BorrarNudos already reloads, so the tab is rebuilt
    ''' twice.
    ''' </summary>
    Private Sub StrGrNudos_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles StrGrNudos.UserDeletingRow
        Try
            e.Cancel = True
            If TSB_NudosEditar.Checked And TSB_NudosBorrar.Enabled Then
                BorrarNudos()
                RellenaLista()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub StrGrParametros_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles StrGrParametros.UserDeletingRow
        Try
            e.Cancel = True
            If TSB_ParamEditar.Checked And TSB_ParamBorrar.Enabled Then
                BorrarParametros()
                RellenaLista()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only fully selected rows count. Node numbers are row index + 1, sorted and removed from the
    ''' highest down: selecting rows 2 and 5 removes node 5 and then node 2, whereas removing 2
    ''' first would turn the old node 5 into 4. The new-entry row gives Count + 1 and is skipped by
    ''' the range test.
    ''' </summary>
    Private Function BorrarNudos() As Boolean
        Try
            Dim SF As Integer = StrGrNudos.StrGr.SelectedRows.Count
            If SF = 0 Then
                MsgBox("Seleccione antes los nudos a borrar" & vbCrLf & "(Marque la fila completa)")
                Exit Function
            End If
            If MsgBox("¿Está seguro de que desea borrar los nudos seleccionados?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Function
            End If
            Dim IN_SR(SF - 1) As Integer
            For i = 0 To SF - 1
                Dim F As Integer = StrGrNudos.StrGr.SelectedRows(i).Index + 1
                IN_SR(i) = F
            Next
            Array.Sort(IN_SR)

            For i As Integer = IN_SR.GetUpperBound(0) To 0 Step -1
                Dim F As Integer = IN_SR(i)
                If F > 0 And F <= Estr.ColNudos.Count Then
                    Estr.ColNudos.Remove(F, Estr)
                End If
            Next
            RellenaLista()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Grid row i is taken as Estr.Parametros item i, as laid out by ListadoParametros. The walk
    ''' starts at RowCount - 2 to skip the new-entry row and goes downward so the lower indexes stay
    ''' valid after each RemoveAt.
    ''' </summary>
    Private Function BorrarParametros() As Boolean
        Try
            Dim SF As Integer = StrGrParametros.StrGr.SelectedRows.Count
            If SF = 0 Then
                MsgBox("Seleccione antes los parámetros a borrar" & vbCrLf & "(Marque la fila completa)")
                Exit Function
            End If
            If MsgBox("¿Está seguro de que desea borrar los parámetros seleccionados?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Function
            End If

            For i As Integer = StrGrParametros.StrGr.RowCount - 2 To 0 Step -1
                If StrGrParametros.StrGr.Rows(i).Selected Then
                    Estr.Parametros.RemoveAt(i)
                End If
            Next
            RellenaLista()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' When the pending-edit check returns False the grid and buttons stay as they were, although
    ''' the toggle's own Checked state has already changed.
    ''' </summary>
    Private Sub TSB_Editar_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_NudosEditar.CheckedChanged
        Try
            CrearColumnas()
            If ComprobarCambios() Then
                StrGrNudos.StrGr.Columns(1).ReadOnly = Not TSB_NudosEditar.Checked
                StrGrNudos.StrGr.Columns(2).ReadOnly = Not TSB_NudosEditar.Checked
                StrGrNudos.StrGr.Columns(3).ReadOnly = Not TSB_NudosEditar.Checked
                TSB_NudosGrabar.Visible = TSB_NudosEditar.Checked
                TSB_NudosBorrar.Visible = TSB_NudosEditar.Checked
            Else

            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Same as the nodes toggle, for the name and expression columns of the parameter grid.
    ''' </summary>
    Private Sub TSB_ParamEditar_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_ParamEditar.CheckedChanged
        Try
            CrearColumnas()
            If ComprobarCambiosParametros() Then
                StrGrParametros.StrGr.Columns(0).ReadOnly = Not TSB_ParamEditar.Checked
                StrGrParametros.StrGr.Columns(1).ReadOnly = Not TSB_ParamEditar.Checked
                TSB_ParamGrabar.Visible = TSB_ParamEditar.Checked
                TSB_ParamBorrar.Visible = TSB_ParamEditar.Checked
            Else

            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' True when nothing is pending, on No, or after a successful save on Yes; False on Cancel, on
    ''' a failed save or on error. On No the flag stays set until the next reload refills the grid
    ''' from Estr.Parametros.
    ''' </summary>
    Private Function ComprobarCambiosParametros() As Boolean
        Try
            If _ParametrosHayCambios Then
                Select Case MsgBox("¿Desea grabar los cambios en los parámetros?", MsgBoxStyle.YesNoCancel)
                    Case MsgBoxResult.Yes
                        Return ParametrosGrabar()
                    Case MsgBoxResult.No
                        Return True
                    Case MsgBoxResult.Cancel
                        Return False

                End Select
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Same contract as ComprobarCambiosParametros, for the node grid and NudosGrabar.
    ''' </summary>
    Private Function ComprobarCambios() As Boolean
        Try
            If _NudosHayCambios Then
                Select Case MsgBox("¿Desea grabar los cambios en los nudos?", MsgBoxStyle.YesNoCancel)
                    Case MsgBoxResult.Yes
                        Return NudosGrabar()
                    Case MsgBoxResult.No
                        Return True
                    Case MsgBoxResult.Cancel
                        Return False

                End Select
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Finishes the open edit, then reads every row except the new-entry row. A number equal to row
    ''' + 1 updates that node; 0 marks a row typed by the user and is passed to ColNudos.Add; any
    ''' other number is reported with its row and the row is skipped. Nodes are updated and
    ''' evaluated only while Nudo is not 0.
    ''' </summary>
    Private Function NudosGrabar() As Boolean
        Dim ND As CNudo

        Try
            StrGrNudos.StrGr.TerminarEdicion()
            For Fila = 0 To StrGrNudos.StrGr.Rows.Count - 2
                Dim Nudo As Integer = StrGrNudos.StrGr.ValorI(0, Fila)
                Dim ExpX As String = StrGrNudos.Texto(1, Fila)
                Dim ExpY As String = StrGrNudos.Texto(2, Fila)
                Dim ExpZ As String = StrGrNudos.Texto(3, Fila)

                If Nudo = Fila + 1 Then
                    'Nada por hacer
                ElseIf Nudo = 0 Then
                    Estr.ColNudos.Add(ExpX, ExpY, ExpZ, Estr, "", Nudo)
                Else
                    MsgBox("Nudo?" & Nudo & "-" & Fila)
                    Nudo = 0
                End If
                If Nudo <> 0 Then
                    ND = Estr.ColNudos(Nudo)
                    ND.ExprX = ExpX
                    ND.ExprY = ExpY
                    ND.ExprZ = ExpZ
                    ' Each updated node is evaluated with the parameters and Estr.VA, so the
                    ' reload shows the new X, Y and Z.
                    ND.EvaluarCoordenadas(Estr.Parametros, Estr.VA)
                    ND = Nothing
                End If
            Next
            Estr.HayCambios = True
            ' Flag is cleared before ListadoNudos, which would otherwise prompt again to save what
            ' was just saved.
            _NudosHayCambios = False
            ListadoNudos()
            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Estr.Parametros is replaced by a new list built from the grid rows, skipping the new-entry
    ''' row and rows with an empty name. Values are not stored here; ListadoParametros computes them
    ''' again when it shows the list.
    ''' </summary>
    Private Function ParametrosGrabar() As Boolean
        Try
            StrGrParametros.StrGr.TerminarEdicion()
            Estr.Parametros = New List(Of CParametro)
            For Fila = 0 To StrGrParametros.StrGr.Rows.Count - 2
                Dim P As String = StrGrParametros.Texto(0, Fila)
                Dim E As String = StrGrParametros.Texto(1, Fila)

                If P <> "" Then
                    Dim Par As New CParametro
                    Par.Parametro = P
                    Par.Expresion = E
                    Estr.Parametros.Add(Par)
                End If
            Next
            Estr.HayCambios = True
            ' Cleared before the reload for the same reason as in NudosGrabar.
            _ParametrosHayCambios = False
            ListadoParametros()
            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub TSB_NudosGrabar_Click(sender As Object, e As EventArgs) Handles TSB_NudosGrabar.Click
        NudosGrabar()
    End Sub

    Private Sub TSB_NudosBorrar_Click(sender As Object, e As EventArgs) Handles TSB_NudosBorrar.Click
        BorrarNudos()
    End Sub


    ''' <summary>
    ''' Eccentricity boxes feed the preview, so any change redraws it.
    ''' </summary>
    Private Sub TExcNNeg_TextChanged(sender As Object, e As EventArgs) Handles TExcNNeg.TextChanged, TExcNPos.TextChanged
        PictBarra.Invalidate()
    End Sub

    ''' <summary>
    ''' Writes the rounded evaluated value of X, Y, Z or all three (T) back as the expression text
    ''' of the selected nodes, skipping coordinates for which EsParametrico is true. With 2 decimals
    ''' the format is "0.00", so X = 2.34567 becomes the expression "2.35". The evaluated X, Y, Z
    ''' are not evaluated again in this method.
    ''' </summary>
    Private Sub TSB_Redondear_Click(sender As Object, e As EventArgs) Handles TSB_Redondear.Click
        Try
            Dim SF As Integer = StrGrNudos.StrGr.SelectedRows.Count
            If SF = 0 Then
                MsgBox("Seleccione antes los nudos cuyas coordenadas desea redondear")
                Exit Sub
            End If
            Dim Coord As String = ""
            If Not Util.StrInputBox("Indique la coordenada a redondear:  X-Y-Z-Todas" & vbCrLf &
                               "(Se omitirán las coordenadas paramétricas)", Coord) Then Exit Sub
            ' Only the first letter counts, in any case; empty input makes Substring fail and the
            ' error is reported.
            Coord = Coord.ToUpper.Substring(0, 1)
            If Coord <> "X" And Coord <> "Y" And Coord <> "Z" And Coord <> "T" Then
                Util.DarMensaje("Cancelado")
                Exit Sub
            End If
            Dim Decimales As String = "3"
            If Not Util.StrInputBox("Número de decimales", Decimales, True) Then Exit Sub
            ' Text that is not a whole number makes CInt fail and the error is reported; negative
            ' counts are refused.
            Dim Nd As Integer = CInt(Decimales)
            If Nd < 0 Then
                MsgBox("Cancelado")
                Exit Sub
            End If
            If MsgBox("¿Está seguro de que desea redondear las coordenada '" & Coord &
                      "' de los nudos seleccionados a " & Nd.ToString & " decimales?",
                      MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim Formato As String = ""
            If Nd = 0 Then
                Formato = "0"
            Else
                Formato = "0." & StrDup(Nd, "0")
            End If
            Dim IN_SR(SF - 1) As Integer
            For i = 0 To SF - 1
                Dim F As Integer = StrGrNudos.StrGr.SelectedRows(i).Index + 1
                IN_SR(i) = F
            Next
            Array.Sort(IN_SR)

            For i As Integer = IN_SR.GetUpperBound(0) To 0 Step -1
                Dim F As Integer = IN_SR(i)
                If F > 0 And F <= Estr.ColNudos.Count Then
                    ' Indexes 1, 2 and 3 passed to EsParametrico stand for X, Y and Z.
                    If Coord = "X" Or Coord = "T" Then If Not Estr.ColNudos(F).EsParametrico(1) Then Estr.ColNudos(F).ExprX = Format(Estr.ColNudos(F).X, Formato)
                    If Coord = "Y" Or Coord = "T" Then If Not Estr.ColNudos(F).EsParametrico(2) Then Estr.ColNudos(F).ExprY = Format(Estr.ColNudos(F).Y, Formato)
                    If Coord = "Z" Or Coord = "T" Then If Not Estr.ColNudos(F).EsParametrico(3) Then Estr.ColNudos(F).ExprZ = Format(Estr.ColNudos(F).Z, Formato)
                End If
            Next
            ' Derived data is refreshed in this order after the expressions change, before the
            ' list is rebuilt.
            Estr.ColNudos_Transforma_W3d_W2d()
            Estr.ColBarras.CalcularAlineaciones(Estr)
            Estr.ColNudos_ActualizaCoordenadasScreen()
            RellenaLista()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the name of the material whose number is in TMatSeccion, or nothing when it is out of
    ''' range.
    ''' </summary>
    Private Sub TMatSeccion_TextChanged(sender As Object, e As EventArgs) Handles TMatSeccion.TextChanged
        Try
            Dim elem As Integer = TMatSeccion.Text.A_Integer(False)
            LMatSeccion.Text = ""
            If elem > 0 And Estr.ColSeccion.Materiales.Count >= elem Then
                LMatSeccion.Text = Estr.ColSeccion.Materiales(elem).Nombre
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the parameter grid through the library's CopiarListado.
    ''' </summary>
    Private Sub TSB_ParamCopiar_Click(sender As Object, e As EventArgs) Handles TSB_ParamCopiar.Click
        StrGrParametros.StrGr.CopiarListado(False, False)
    End Sub

    Private Sub TSB_ParamBorrar_Click(sender As Object, e As EventArgs) Handles TSB_ParamBorrar.Click
        BorrarParametros()
    End Sub

    ''' <summary>
    ''' Saves the parameter grid into Estr.Parametros and reloads it.
    ''' </summary>
    Private Sub TSB_ParamGrabar_Click(sender As Object, e As EventArgs) Handles TSB_ParamGrabar.Click
        ParametrosGrabar()
    End Sub

End Class
