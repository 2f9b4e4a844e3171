''' <summary>
''' Dialog that shows every contour of a section in a grid and writes the edits back as rectangular
''' or bar-group contours. The caller sets z_Materiales and z_Seccion before showing it, because the
''' load step reads both. Loading builds the columns and then fills one row per contour, putting its
''' 1-based index in the last column. Accepting (button or F3) reads every editable row, updates the
''' matching contour or adds a new one, and then recalculates all contours and the section. Paste,
''' material-number validation and row deletion keep the grid consistent with those rules.
''' </summary>
Public Class FGenerarContornos

    Public z_Materiales As BelreMex.ColMateriales
    Public z_Seccion As ClSeccion

    ''' <summary>
    ''' Grid helper built on the inner grid at load; only the copy button uses it.
    ''' </summary>
    Private _gr As MITEVEX.Form.Control.__DataGr

    Private Sub TSB_Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' F3 runs the same accept routine as the toolbar button, and any error is swallowed here.
    ''' </summary>
    Private Sub FGenerarContornos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Dim _KeyCode As Keys = e.KeyCode
            Select Case _KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FGenerarContornos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The helper must exist before the columns are added, and the columns must exist
            ' before rows are filled.
            _gr = New MITEVEX.Form.Control.__DataGr(StrGr.StrGr.DataGr)
            Call PonColumnas()
            Call RellenaContornos()
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Adds eight columns in the order the rest of the form indexes them: 0 type, 1 material, 2
    ''' name, 3 material number, 4 width or bar count, 5 depth or diameter, 6 vertical offset, 7
    ''' contour index. Columns 0, 1 and 7 are read-only and yellow because the code fills them, not
    ''' the user.
    ''' </summary>
    Private Function PonColumnas() As Boolean
        Try
            StrGr.StrGr.Columns.Add("Tipo", "Tipo")
            StrGr.StrGr.Columns.Add("Material", "Material")
            StrGr.StrGr.Columns.Add("Nombre", "Nombre")
            StrGr.StrGr.Columns.Add("Nºmaterial", "Nºmaterial")
            StrGr.StrGr.Columns.Add("Ancho", "Ancho/Nºredondos")
            StrGr.StrGr.Columns.Add("Canto", "Canto/Diámetro(mm)")
            ' z_Seccion must already be set here, because its length unit goes into the header.
            StrGr.StrGr.Columns.Add("V", "V(" & z_Seccion.UdLon & ")")
            StrGr.StrGr.Columns.Add("Contorno", "Contorno")
            With StrGr.StrGr.Columns(0)
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Yellow
                .Width = 80
            End With
            With StrGr.StrGr.Columns(1)
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Yellow
                .Width = 60
            End With
            With StrGr.StrGr.Columns(3)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = System.Type.GetType("System.Double")
            End With
            With StrGr.StrGr.Columns(4)
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = System.Type.GetType("System.Double")
            End With
            With StrGr.StrGr.Columns(5)
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = System.Type.GetType("System.Double")
            End With
            With StrGr.StrGr.Columns(6)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = System.Type.GetType("System.Double")
            End With
            With StrGr.StrGr.Columns(7)
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Yellow
                .Width = 80
            End With
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function RellenaContornos() As Boolean
        Try
            ' Renumbers the materials before their Orden is shown in column 3; PulsarAceptar later
            ' reads that number back as a 1-based index into z_Materiales.
            z_Materiales.ReasignarOrden()
            For i = 1 To z_Seccion.ColContornos.Count
                Dim _EsArmadura As Boolean = False
                With z_Seccion.ColContornos(i)
                    ' Eight slots, indices 0 to 7, one for each column added in PonColumnas.
                    Dim _texto(7) As Object
                    Select Case .TipoContorno
                        ' Bar contours are labelled "Armadura" rather than with their enum name;
                        ' PulsarAceptar and CellEnter test for exactly that string.
                        Case Is = ClContorno.TiposContorno.Redondos
                            _texto(0) = "Armadura"
                        Case Else
                            _texto(0) = .TipoContorno.ToString
                    End Select
                    If .Material IsNot Nothing Then _texto(1) = .Material.Tipo.ToString
                    _texto(2) = .Nombre
                    ' A contour without a material shows 0, which PulsarAceptar maps back to no
                    ' material.
                    If .Material IsNot Nothing Then _texto(3) = .Material.Orden Else _texto(3) = 0
                    Select Case .TipoContorno
                        Case Is = ClContorno.TiposContorno.Rectangular
                            _texto(4) = .D(2)
                            _texto(5) = .D(1)
                        Case Is = ClContorno.TiposContorno.Redondos
                            Dim diametro_mm As Double = .D(1)
                            ' Converts the stored diameter between the section's length unit and
                            ' millimetres for the diameter column; the accept step makes the same
                            ' call with the two unit arguments swapped.
                            Dim Diametro_Ud As Double = BelreMex.EHE08.CalculaUnidades(BelreMex.EHE08.TiposUnidades.Longitud, diametro_mm, z_Seccion.UdLon, "mm")
                            _texto(4) = .D(2)
                            _texto(5) = Diametro_Ud
                        ' Any type other than Rectangular or Redondos is shown with raw D values
                        ' and flagged so its row becomes read-only, which also makes PulsarAceptar
                        ' skip it.
                        Case Else
                            _texto(4) = .D(2)
                            _texto(5) = .D(1)
                            _EsArmadura = True
                    End Select
                    _texto(6) = .sistema.Y_Origen
                    ' The 1-based contour index lets PulsarAceptar tell existing rows, which it
                    ' updates, from new rows, which show 0 or blank and are added.
                    _texto(7) = i
                    StrGr.DataGr.Rows.Add(_texto)
                    If _EsArmadura Then
                        ' Count - 2 addresses the row just added, with the last row treated as the
                        ' grid's blank entry row; PulsarAceptar's loop also stops before it.
                        StrGr.DataGr.Rows(StrGr.DataGr.Rows.Count - 2).ReadOnly = True
                        StrGr.DataGr.Rows(StrGr.DataGr.Rows.Count - 2).DefaultCellStyle.BackColor = Color.LightYellow
                    End If
                End With
            Next
        Catch ex As Exception
        End Try
    End Function

    Private Function PulsarAceptar() As Boolean
        Try
            ' Rows are applied one at a time, so a failure part-way leaves the earlier rows
            ' already written into ColContornos.
            For fila = 0 To StrGr.StrGr.Rows.Count - 2
                If StrGr.DataGr.Rows(fila).ReadOnly Then Continue For
                Dim _Tipo As String = StrGr.Texto(0, fila)
                Dim _Material As String = StrGr.Texto(1, fila)
                Dim _Nombre As String = StrGr.Texto(2, fila)
                ' A blank name is stored as "-".
                If _Nombre = "" Then _Nombre = "-"
                Dim _OrdenMaterial As Integer = StrGr.ValorI(3, fila)
                Dim _Mto As BelreMex.CMaterial = Nothing

                ' Material number 0 or less means no material. A number above the count stops the
                ' whole accept: with 5 materials, typing 7 shows the message and returns False,
                ' and the form stays open.
                If _OrdenMaterial > 0 And _OrdenMaterial <= z_Materiales.Count Then
                    _Mto = z_Materiales(_OrdenMaterial)
                ElseIf _OrdenMaterial > z_Materiales.Count Then
                    MsgBox("Material incorrecto en la fila " & Format(fila + 1, ""))
                    Return False
                End If

                Dim _Ancho As Double = StrGr.ValorD(4, fila)
                Dim _Canto As Double = StrGr.ValorD(5, fila)
                Dim _DesplY As Double = StrGr.ValorD(6, fila)
                Dim _NºContorno As Integer = StrGr.ValorI(7, fila)

                ' Both width and depth must be positive. Otherwise the row is reported and
                ' skipped, but the loop goes on and the dialog still closes with OK.
                If _Ancho > 0 And _Canto > 0 Then
                    Dim Tipo As ClContorno.TiposContorno
                    Dim D1, D2, D3, D4 As Double
                    If _Tipo = "Armadura" Then
                        'Si es armadura solo nos metemos como dato de entrada el diametro
                        Dim diametro_mm As Double = _Canto
                        ' For bars, column 5 is read as millimetres and converted to the section's
                        ' unit, and column 4 is the bar count.
                        Dim Diametro_Ud As Double = BelreMex.EHE08.CalculaUnidades(BelreMex.EHE08.TiposUnidades.Longitud, diametro_mm, "mm", z_Seccion.UdLon)
                        Tipo = ClContorno.TiposContorno.Redondos
                        D1 = Diametro_Ud
                        D2 = _Ancho
                        D3 = 1
                        ' D3 is set to 1, and D4 is three diameters: a converted diameter of 1.2
                        ' gives 3.6.
                        D4 = 3 * Diametro_Ud
                    Else
                        Tipo = ClContorno.TiposContorno.Rectangular
                        D1 = _Canto
                        D2 = _Ancho
                        D3 = 0
                        D4 = 0
                    End If
                    ' Index 0 (a blank cell reads as 0) means a new row, so a contour is added
                    ' with a coordinate system offset only in Y. Otherwise the existing contour at
                    ' that 1-based index is overwritten in place.
                    If _NºContorno = 0 Then
                        z_Seccion.ColContornos.Add(_Nombre, False, Tipo, D1, D2, D3, D4, 0, 0, _Mto, z_Seccion.UdLon, New __Sistema2D(0, _DesplY, 0), "")
                    Else
                        With z_Seccion.ColContornos(_NºContorno)
                            .TipoContorno = Tipo
                            .D(1) = D1
                            .D(2) = D2
                            .D(3) = D3
                            .D(4) = D4
                            ' D(5) and D(6) are cleared so no values from a previous contour type
                            ' remain.
                            .D(5) = 0
                            .D(6) = 0
                            .Nombre = _Nombre
                            .V_Origen = _DesplY
                            .Material = _Mto
                        End With
                    End If
                Else
                    MsgBox("Datos incorrectos en la fila " & Format(fila + 1, ""))
                End If
            Next
            ' Every contour gets its vertices rebuilt and its properties recalculated, not only
            ' edited ones. The section totals are then computed from those results, so this order
            ' matters.
            For i = 1 To z_Seccion.ColContornos.Count
                z_Seccion.ColContornos(i).AsignarVertices()
                Call z_Seccion.ColContornos(i).CalcularPropiedades(True, ClSeccion.TiposCalculo.SinDefinir, 0, 0, 0, 0, 0, 0, 0, True)
            Next
            Call z_Seccion.CalcularPropiedades(ClSeccion.TiposCalculo.SinDefinir, 0, 0, 0, 0, 0, 0, 0, 0, False, False, Nothing, 0, 0)
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Copiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Copiar.Click
        Try
            _gr.CopiarListado(False, False)
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Pegar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Pegar.Click
        Try
            ' Pasting into a cell that is still being edited is refused.
            If StrGr.StrGr.IsCurrentCellInEditMode Then
                MsgBox("No puede estar en modo edición para pegar")
                Exit Sub
            End If
            Dim _Texto As String = MITEVEX.Sistema.PegarTexto()
            If _Texto = "" Then Exit Sub
            ' Text with a line break or tab is pasted as a block starting at the current cell.
            ' Otherwise the single value goes into every selected cell.
            If InStr(_Texto, vbCrLf) > 0 Or InStr(_Texto, vbTab) > 0 Then
                'Procesando pegado
                Dim filas() As String = _Texto.Split(vbCr)
                Dim columnaselect As Integer = StrGr.StrGr.CurrentCell.ColumnIndex
                Dim filaselect As Integer = StrGr.StrGr.CurrentCell.RowIndex
                'Si hay más filas que líneas creamos
                While StrGr.StrGr.Rows.Count < filaselect + filas.GetUpperBound(0) + 2
                    StrGr.StrGr.Rows.Add()
                End While
                For Each fila As String In filas
                    fila = fila.Replace(vbCrLf, "")
                    fila = fila.Replace(vbCr, "")
                    fila = fila.Replace(vbLf, "")
                    Dim col As Integer = columnaselect
                    For Each columna As String In fila.Split(vbTab)
                        ' Column 0 and the contour index in the last column are never written by
                        ' paste. Cells past the last column are dropped.
                        If col < StrGr.StrGr.Columns.Count - 1 AndAlso col >= 1 Then
                            ' Each target cell is made current before it is written.
                            StrGr.StrGr.CurrentCell = StrGr.StrGr.Item(col, filaselect)
                            ' Read-only rows keep their values, but the column counter still
                            ' advances so later values stay aligned.
                            If StrGr.StrGr.Rows(filaselect).ReadOnly Then

                            Else
                                StrGr.StrGr.Item(col, filaselect).Value = columna
                            End If
                        End If
                        col += 1
                    Next
                    filaselect += 1
                Next
            Else
                'Pegamos la selección actual
                For Each _celda As DataGridViewCell In StrGr.StrGr.SelectedCells
                    If StrGr.StrGr.Rows(_celda.RowIndex).ReadOnly Then

                    Else
                        _celda.Value = _Texto
                        ' A single-value paste into the material column re-derives the type and
                        ' material name, just as typing into that column does.
                        If _celda.ColumnIndex = 3 Then ColocaMaterial(_celda.RowIndex)
                    End If
                Next
            End If
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        Call PulsarAceptar()
    End Sub

    ''' <summary>
    ''' When a dimension or offset cell is entered, headers 4 and 5 switch to that row's meaning:
    ''' count and mm for bars, section units otherwise. Any other column restores the combined
    ''' headers.
    ''' </summary>
    Private Sub StrGr_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellEnter
        Try
            Select Case e.ColumnIndex
                Case Is = 4, 5, 6
                    Dim _TipoCont As String = StrGr.Texto(0, e.RowIndex)
                    Select Case _TipoCont
                        Case Is = "Armadura"
                            StrGr.StrGr.Columns(4).HeaderText = "Nº redondos"
                            StrGr.StrGr.Columns(5).HeaderText = "Diámetro (mm)"
                        Case Is = "Rectangular"
                            StrGr.StrGr.Columns(4).HeaderText = "Ancho(" & z_Seccion.UdLon & ")"
                            StrGr.StrGr.Columns(5).HeaderText = "Canto(" & z_Seccion.UdLon & ")"
                        Case Else
                            StrGr.StrGr.Columns(4).HeaderText = "Ancho(" & z_Seccion.UdLon & ")"
                            StrGr.StrGr.Columns(5).HeaderText = "Canto(" & z_Seccion.UdLon & ")"
                    End Select
                Case Else
                    StrGr.StrGr.Columns(4).HeaderText = "Ancho/Nºredondos"
                    StrGr.StrGr.Columns(5).HeaderText = "Canto/Diámetro(mm)"
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validates the material number in column 3 and derives the type column from it. A number
    ''' above the material count is clamped to the last material, so 9 with 4 materials becomes 4.
    ''' Zero gives "Rectangular". Active or passive steel gives "Armadura", and any other material
    ''' gives "Rectangular". The material's name goes into column 1.
    ''' </summary>
    Private Function ColocaMaterial(ByVal Fila As Integer) As Boolean
        Try
            Dim onm As Integer = StrGr.ValorI(3, Fila)
            Dim IdContorno As Integer = StrGr.ValorI(7, Fila)
            ' Read-only rows are left unchanged.
            If StrGr.DataGr.Rows(Fila).ReadOnly Then Exit Function
            If onm > z_Materiales.Count Then
                onm = z_Materiales.Count
                StrGr.StrGr.Item(3, Fila).Value = onm
            End If
            If onm = 0 Then
                StrGr.StrGr.Item(0, Fila).Value = "Rectangular"
            Else
                StrGr.StrGr.Item(1, Fila).Value = z_Materiales(onm).Nombre
                Select Case z_Materiales(onm).Tipo
                    Case Is = BelreMex.CMaterial.TipoMaterial.AceroActivo, BelreMex.CMaterial.TipoMaterial.AceroPasivo
                        StrGr.StrGr.Item(0, Fila).Value = "Armadura"
                    Case Else
                        StrGr.StrGr.Item(0, Fila).Value = "Rectangular"
                End Select
            End If
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Runs after a cell is validated rather than on every keystroke, so the material fix-up
    ''' happens when the user leaves the material cell.
    ''' </summary>
    Private Sub StrGr_CellTextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellValidated
        Try
            Select Case e.ColumnIndex
                Case Is = 3
                    ColocaMaterial(e.RowIndex)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub StrGr_Load(sender As System.Object, e As System.EventArgs) Handles StrGr.Load
    End Sub

    Private Sub StrGr_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles StrGr.RowsRemoved

    End Sub

    ''' <summary>
    ''' Only new rows, with a contour index of 0, can be deleted in this grid; rows tied to existing
    ''' contours are protected.
    ''' </summary>
    Private Sub StrGr_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles StrGr.UserDeletingRow
        Try
            Dim IdContorno As Integer = StrGr.ValorI(7, e.Row.Index)
            If IdContorno <> 0 Then
                MsgBox("Para borrar los contornos existentes, debe usar la pantalla anterior")
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub


End Class
