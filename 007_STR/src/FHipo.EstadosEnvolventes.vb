' Drives the tabs of a form that edits the states, envelopes and combinations held in Estr.
' TabC_SelectedIndexChanged sends each tab to fill methods that rebuild list views and list boxes
' from Estr's collections. One group box, GrEnvolventes, is shared by the state-envelope tab
' (index 1) and the combination-envelope tab (index 3), so the envelope methods branch on
' TabC.SelectedIndex. List entries carry a collection index in their text, and the handlers read
' that index back to find the model object. Handlers that change the model here set
' Estr.HayCambios, and caught errors go to MITEVEX.Util.MostrarError.
Imports TallaVik

Partial Public Class FHipo
    Inherits System.Windows.Forms.Form

#Region "Estados"

    ''' <summary>
    ''' Rebuilds LVCargas from scratch for node loads when RaNudos is checked, or for bar loads
    ''' otherwise, so switching modes replaces the whole layout. Returns True on success; after an
    ''' exception it returns the default False.
    ''' </summary>
    Private Function EncabezamientosLV() As Boolean
        Try

            LVCargas.Items.Clear()
            LVCargas.Columns.Clear()

            If RaNudos.Checked Then
                LVCargas.Columns.Add("Nudo", 100, HorizontalAlignment.Left)
                LVCargas.Columns.Add("Carga", 120, HorizontalAlignment.Right)
                LVCargas.Columns.Add("Dirección", 120, HorizontalAlignment.Center)
                LVCargas.Columns.Add("NUDO", 0, HorizontalAlignment.Left)
                ' Index 3 is the hidden padded column just added, counting from 0 (Nudo=0,
                ' Carga=1, Dirección=2).
                MITEVEX.Form.Control.LV.Ordenar(LVCargas, 3, False, "")
            Else
                LVCargas.Columns.Add("Barra", 80, HorizontalAlignment.Left)
                LVCargas.Columns.Add("V1", 80, HorizontalAlignment.Right)
                LVCargas.Columns.Add("V2", 80, HorizontalAlignment.Right)
                LVCargas.Columns.Add("L1", 80, HorizontalAlignment.Right)
                LVCargas.Columns.Add("L2", 80, HorizontalAlignment.Right)
                LVCargas.Columns.Add("Dirección", 80, HorizontalAlignment.Right)
                LVCargas.Columns.Add("Barra", 0, HorizontalAlignment.Left)
                ' Index 6 is the hidden padded bar column, after the six visible columns 0 to 5.
                MITEVEX.Form.Control.LV.Ordenar(LVCargas, 6, False, "")
            End If

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Lists the loads of the state chosen by DimeEstado. Rows can be filtered by element number,
    ''' by bar-load type or by node direction, and the method then tries to reselect the load that
    ''' was being edited. Each row's Name is "N" plus the load's one-based position in the state's
    ''' collection, which is the key used to find it again.
    ''' </summary>
    Private Function RellenarListaCargas() As Boolean
        Try

            If Estr Is Nothing Then Return False

            LInfo.Text = ""

            Dim OrdenPrevio As Integer = Orden
            EncabezamientosLV()
            Dim IdEstado As Integer = DimeEstado() 'Estado actual
            Dim Num As Integer = 0

            ' A state of 0 or past the end leaves the list empty and returns the default False.
            ' The Finally block still runs on this exit.
            If IdEstado = 0 Or IdEstado > Estr.ColEstados.Count Then Exit Function

            Cursor.Current = Cursors.WaitCursor

            ' nu = 0 means no element filter, because the tests below accept every element when nu
            ' is 0.
            Dim nu As Integer = TNumeroElemento.Text.A_Integer(False)

            If Not RaNudos.Checked Then 'Rellenamos Barras

                ' Bar loads are shown only when their Tipo equals this value exactly; unlike node
                ' direction, there is no 0-means-all case.
                Dim TipoC As Integer = DimeTipoCargaBarra()

                For j = 1 To Estr.ColEstados(IdEstado).ColCargasBarra.Count
                    With Estr.ColEstados(IdEstado).ColCargasBarra(j)
                        If .Tipo = TipoC Then
                            If nu = 0 Or nu = .Barra Then
                                Dim itm As ListViewItem = New ListViewItem(Format(.Barra))
                                itm.Name = "N" & Format(j)
                                itm.SubItems.Add(.sV1)
                                itm.SubItems.Add(.sV2)
                                itm.SubItems.Add(.sL1)
                                itm.SubItems.Add(.sL2)
                                itm.SubItems.Add(Format(.Direccion))
                                ' Padded copy for the hidden sort column; for example, bar 42
                                ' becomes "000042".
                                itm.SubItems.Add(Format(.Barra, "000000"))
                                LVCargas.Items.Add(itm)
                                Num += 1
                            End If
                        End If
                    End With
                Next

                'Vacíamos los campos de edición
                t_barra.Text = ""
                t_v1.Text = ""
                t_v2.Text = ""
                t_dir.Text = ""
                t_l1.Text = ""
                t_l2.Text = ""

            Else

                If RaNudos.Checked Then
                    ' d = 0 shows loads in every direction; any other value shows only loads whose
                    ' Direccion equals it.
                    Dim d As Integer = DimeDireccionCargaNudo()
                    For j = 1 To Estr.ColEstados(IdEstado).ColCargasNudo.Count
                        Dim nudo As Integer = Estr.ColEstados(IdEstado).ColCargasNudo(j).Nudo
                        Dim dir As Integer = Estr.ColEstados(IdEstado).ColCargasNudo(j).Direccion
                        If d = 0 Or dir = d Then
                            If nu = 0 Or nu = nudo Then
                                Dim itm As ListViewItem = New ListViewItem(Format(Estr.ColEstados(IdEstado).ColCargasNudo(j).Nudo))

                                ' Same key scheme as the bar rows: "N" plus the position j in
                                ' ColCargasNudo.
                                itm.Name = "N" & Format(j)
                                itm.SubItems.Add(Format(Estr.ColEstados(IdEstado).ColCargasNudo(j).Carga))
                                itm.SubItems.Add(Estr.ColEstados(IdEstado).ColCargasNudo(j).DireccionTexto)
                                itm.SubItems.Add(Format(nudo, "000000"))
                                LVCargas.Items.Add(itm)
                                Num += 1
                            End If
                        End If
                    Next

                    'Vacíamos los campos de edición
                    t_nudo.Text = ""
                    t_v.Text = ""
                End If

            End If

            ' Orden is cleared and the edit fields emptied. They are restored only when there was
            ' a previous selection and at least one row survived the filters.
            Orden = 0
            VaciarEd()

            If OrdenPrevio > 0 And LVCargas.Items.Count > 0 Then
                LVCargas.Items(0).Selected = False
                ' The lookup relies on OrdenPrevio being the same collection position that was
                ' used for the row's Name.
                RellenarDatosElemento(LVCargas.Items("N" & OrdenPrevio))
                LVCargas.FocusedItem = LVCargas.Items("N" & OrdenPrevio)
                Orden = OrdenPrevio
                LVCargas.Focus()
            End If

            ' Shows the number of rows that passed the filters, not the total number of loads in
            ' the state.
            LInfo.Text = CStr(Num)

            Return True

        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            ' Restores the cursor on every exit path, including the early Exit Function and any
            ' exception.
            Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Shows one row per state: its one-based index, its name, and its type code. When the code is
    ''' found in ColTiposEstado, the type's name is appended to it.
    ''' </summary>
    Private Function RellenaListaEstados() As Boolean
        Try
            LV.Items.Clear()


            For i = 1 To Estr.ColEstados.Count

                ' A freshly added item has only its text subitem, so the Insert branches below are
                ' the ones that normally run.
                Dim itm As ListViewItem = LV.Items.Add(Format(i))
                If itm.SubItems.Count > 1 Then
                    itm.SubItems(1).Text = Estr.ColEstados(i).Nombre
                Else
                    itm.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, Estr.ColEstados(i).Nombre))
                End If

                Dim s As String = Estr.ColEstados(i).TipoEstado
                ' An empty code is left empty. A code with no match in ColTiposEstado is shown
                ' alone. A matched code A of a type named X is shown as "A-X".
                If Not s = "" Then
                    ' Linear search in which the first match wins; any later type with the same
                    ' code is ignored.
                    For j As Integer = 1 To Estr.ColTiposEstado.Count
                        If s = Estr.ColTiposEstado(j).Codigo Then
                            s = s & "-" & Estr.ColTiposEstado(j).Nombre
                            Exit For
                        End If
                    Next
                End If

                If itm.SubItems.Count > 2 Then
                    itm.SubItems(2).Text = s
                Else
                    itm.SubItems.Insert(2, New ListViewItem.ListViewSubItem(Nothing, s))
                End If

            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Hides the edit group and clears both envelope lists. It then fills LvEnvol with state
    ''' envelopes on tab 1 or combination envelopes on tab 3; other tabs leave LvEnvol empty. The
    ''' item text is the one-based index that the handlers parse back.
    ''' </summary>
    Private Sub RellenaEnvolventes()
        Try


            GrEditarEnvol.Visible = False
            LiSeleccionados.Items.Clear()
            LvEnvol.Items.Clear()

            Select Case TabC.SelectedIndex
                Case 1

                    'Rellenamos la lista de envolventes
                    For i = 1 To Estr.ColEnvol.Count
                        Dim itm As ListViewItem = LvEnvol.Items.Add(i.ToString)
                        itm.SubItems.Add(Estr.ColEnvol(i).Nombre)
                    Next


                Case 3

                    'Rellenamos la lista de envolventes
                    For i = 1 To Estr.ColCEnvComb.Count
                        Dim itm As ListViewItem = LvEnvol.Items.Add(i.ToString)
                        itm.SubItems.Add(Estr.ColCEnvComb(i).Nombre)
                    Next

            End Select


        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting an envelope reloads its member list; which list depends on the active tab.
    ''' Exceptions are caught here without showing a message.
    ''' </summary>
    Private Sub LvEnvol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvEnvol.SelectedIndexChanged
        Try

            Select Case TabC.SelectedIndex
                Case 1
                    EnvRellenaListaEstadosEnvActual()

                Case 3
                    EnvRellenaCombinacionesEnvActual()

            End Select


        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles both radio buttons. The model stores only _OTipo_1.Checked in EstadosNoExcluyentes,
    ''' and HayCambios is set only when the stored value actually differs from it.
    ''' </summary>
    Private Sub _OTipo_0_CheckedChanged(sender As Object, e As EventArgs) Handles _OTipo_0.CheckedChanged, _OTipo_1.CheckedChanged
        Try

            If LvEnvol.SelectedItems.Count = 0 Then Exit Sub

            Dim IdE As Integer = LvEnvol.SelectedItems(0).Text.A_Integer(False)
            If IdE > 0 Then
                If Estr.ColEnvol(IdE).EstadosNoExcluyentes <> _OTipo_1.Checked Then Estr.HayCambios = True
                Estr.ColEnvol(IdE).EstadosNoExcluyentes = _OTipo_1.Checked
                If _OTipo_0.Checked Then
                    LInfoEnvol.Text = "En cada punto, tomamos el estado que hace el valor analizado pésimo."
                Else
                    LInfoEnvol.Text = "En cada punto, tomamos los estados que sumados hacen el valor analizado pésimo."
                End If
            End If


        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Relabels the shared envelope group for the active tab and refills the envelope list. It then
    ''' fills the left list with every state or combination and the right list with the members of
    ''' the selected envelope.
    ''' </summary>
    Private Function ColocaEnvolvente() As Boolean
        Try

            Select Case TabC.SelectedIndex
                Case 1 'Estados
                    GrEnvolventes.Text = "Envolventes de ESTADOS"
                    LExistentes.Text = "Estados definidos"
                    LSeleccionados.Text = "Estados de la envolvente actual"
                    FrTipo.Visible = True

                Case 3 'Combinaciones
                    GrEnvolventes.Text = "Envolventes de COMBINACIONES"
                    LExistentes.Text = "Combinaciones definidas"
                    LSeleccionados.Text = "Combinaciones de la envolvente actual"
                    FrTipo.Visible = False

            End Select

            'Rellenamos la lista de envolventes
            RellenaEnvolventes()

            Select Case TabC.SelectedIndex
                Case 1
                    ListaEstados(LiExistentes)
                    ' RellenaEnvolventes has just cleared LvEnvol, so nothing is selected here;
                    ' this call only clears LiSeleccionados and returns.
                    EnvRellenaListaEstadosEnvActual()

                Case 3
                    EnvRellenaCombinaciones()
                    EnvRellenaCombinacionesEnvActual()

            End Select


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shows the selected combination envelope's name and lists its members as the number, then "-
    ''' ", then the combination's name. BEnvolQuitar later reads the number back from that text.
    ''' </summary>
    Private Function EnvRellenaCombinacionesEnvActual() As Boolean
        Try

            LiSeleccionados.Items.Clear()
            If LvEnvol.SelectedItems.Count = 0 Then Exit Function

            Dim IdE As Integer = LvEnvol.SelectedItems(0).Text.A_Integer(False)


            If IdE > 0 Then

                GrEditarEnvol.Visible = True
                TNombreEnvol.Text = Estr.ColCEnvComb(IdE).Nombre

                ' Repaints the form, including the now-visible edit group, before the member list
                ' is filled.
                Refresh()

                For j = 1 To Estr.ColCEnvComb(IdE).ColCEnvCombElem.Count
                    With Estr.ColCEnvComb(IdE).ColCEnvCombElem(j)
                        ' .Combi is used directly as a one-based index into ColCombi, so members
                        ' refer to combinations by position.
                        LiSeleccionados.Items.Add(Format(.Combi).STR_PonEspacios(4, True, False) & "- " & Estr.ColCombi(.Combi).Nombre)
                    End With
                Next

                Return True
            End If


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Fills LiExistentes with every combination in the same "number- name" form that BEnvolAgregar
    ''' parses.
    ''' </summary>
    Private Function EnvRellenaCombinaciones() As Boolean
        Try
            LiExistentes.Items.Clear()
            For j = 1 To Estr.ColCombi.Count
                LiExistentes.Items.Add(Format(j).STR_PonEspacios(4, True, False) & "- " & Estr.ColCombi(j).Nombre)
            Next


            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Lists the members of the selected state envelope and sets the radios from its
    ''' EstadosNoExcluyentes. States are visited in order and each is listed once per member that
    ''' names it. The list therefore follows state order rather than insertion order, a state added
    ''' twice appears twice, and members naming a state beyond ColEstados.Count are not shown.
    ''' </summary>
    Private Function EnvRellenaListaEstadosEnvActual() As Boolean
        Try

            LiSeleccionados.Items.Clear()
            If LvEnvol.SelectedItems.Count = 0 Then Exit Function

            Dim IdE As Integer = LvEnvol.SelectedItems(0).Text.A_Integer(False)


            If IdE > 0 Then

                GrEditarEnvol.Visible = True
                TNombreEnvol.Text = Estr.ColEnvol(IdE).Nombre

                Refresh()

                For i = 1 To Estr.ColEstados.Count

                    ' ColEnvolElem is indexed from 0, unlike ColEstados and ColEnvol, which this
                    ' code indexes from 1.
                    For Z = 0 To Estr.ColEnvol(IdE).ColEnvolElem.Count - 1
                        With Estr.ColEnvol(IdE).ColEnvolElem(Z)
                            If .Estado = i Then
                                LiSeleccionados.Items.Add((Format(i).STR_PonEspacios(4, True, False) & "- " & Estr.ColEstados(i).Nombre).STR_PonEspacios(0, False, False))
                            End If
                        End With
                    Next

                Next

                ' Setting Checked raises _OTipo_0_CheckedChanged, which writes the value back to
                ' the same envelope.
                If Estr.ColEnvol(IdE).EstadosNoExcluyentes Then
                    _OTipo_1.Checked = True
                Else
                    _OTipo_0.Checked = True
                End If

                Return True
            End If


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Fills any list box with every state as "number- name". It is shared by LiExistentes (tab 1)
    ''' and ListEstados (tab 2).
    ''' </summary>
    Private Function ListaEstados(List As ListBox) As Boolean
        Try
            List.Items.Clear()
            For j = 1 To Estr.ColEstados.Count
                List.Items.Add(Format(j).STR_PonEspacios(4, True, False) & "- " & Estr.ColEstados(j).Nombre)
            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Same format as ListaEstados, for the state envelopes; used for ListEnvol on the combinations
    ''' tab.
    ''' </summary>
    Private Function ListaEnvolventes(List As ListBox) As Boolean
        Try
            List.Items.Clear()
            For j As Integer = 1 To Estr.ColEnvol.Count
                List.Items.Add(Format(j).STR_PonEspacios(4, True, False) & "- " & Estr.ColEnvol(j).Nombre)
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")

        End Try
    End Function


    ''' <summary>
    ''' Adds each entry selected in LiExistentes to the selected envelope, then reloads the member
    ''' list. No check for existing members is made, so adding a state or combination that is
    ''' already present adds it again.
    ''' </summary>
    Private Sub BEnvolAgregar_Click(sender As Object, e As EventArgs) Handles BEnvolAgregar.Click
        Try

            If LvEnvol.SelectedItems.Count = 0 Then
                MsgBox("Seleccione la envolvente")
            Else
                Dim IdE As Integer = LvEnvol.SelectedItems(0).Text.A_Integer(False)
                If IdE > 0 Then

                    Select Case TabC.SelectedIndex
                        Case 1

                            For Each s As String In LiExistentes.SelectedItems
                                ' VCad is given the entry text and the dash that the fill methods
                                ' put after the number. The trimmed result is converted implicitly
                                ' to Integer.
                                Dim Estado As Integer = EVROLIN.Datos.VCad(s, "-").Trim
                                Dim Elem As New CEnvolElem
                                Elem.Estado = Estado
                                Estr.ColEnvol(IdE).ColEnvolElem.Add(Elem)
                            Next
                            EnvRellenaListaEstadosEnvActual()

                        Case 3
                            For Each s As String In LiExistentes.SelectedItems
                                Dim Combi As Integer = EVROLIN.Datos.VCad(s, "-").Trim
                                Estr.ColCEnvComb(IdE).ColCEnvCombElem.Add(Combi, "")
                            Next
                            EnvRellenaCombinacionesEnvActual()
                    End Select
                    ' Set once after the batch, on either tab, before returning to the user.
                    Estr.HayCambios = True


                Else
                    MsgBox("Seleccione la envolvente")
                End If
            End If


        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Each tab refills its own lists on entry. The shared group box is added to the active
    ''' envelope tab, and because a control has only one parent, Controls.Add moves it out of the
    ''' other tab.
    ''' </summary>
    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            If Estr Is Nothing Then Exit Sub

            Select Case TabC.SelectedIndex
                Case 0 'Estados
                    RellenaListaEstados()

                Case 1 'Envolventes de ESTADOS

                    TabEnvolEstados.Controls.Add(GrEnvolventes)
                    ColocaEnvolvente()

                Case 2 ' Combinaciones
                    ListaEstados(ListEstados)
                    ListaEnvolventes(ListEnvol)
                    RellenaListaCombinaciones()

                Case 3 'Envolventes de COMBINACIONES
                    TabEnvolCombinaciones.Controls.Add(GrEnvolventes)
                    ColocaEnvolvente()

            End Select
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Enter commits the typed name to the selected envelope; an empty name is stored as "--". Only
    ''' the name cell of the LvEnvol row is updated, instead of refilling the list.
    ''' </summary>
    Private Sub TNombreEnvol_KeyDown(sender As Object, e As KeyEventArgs) Handles TNombreEnvol.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                If LvEnvol.SelectedItems.Count = 0 Then
                    MsgBox("Seleccione la envolvente")
                Else
                    Dim Nombre As String = TNombreEnvol.Text
                    If Nombre = "" Then Nombre = "--"

                    Dim IdE As Integer = LvEnvol.SelectedItems(0).Text.A_Integer(False)
                    If IdE > 0 Then

                        Select Case TabC.SelectedIndex
                            Case 1
                                Estr.ColEnvol(IdE).Nombre = Nombre
                                Estr.HayCambios = True
                                LvEnvol.SelectedItems(0).SubItems(1).Text = Nombre

                            Case 3
                                Estr.ColCEnvComb(IdE).Nombre = Nombre
                                Estr.HayCambios = True
                                LvEnvol.SelectedItems(0).SubItems(1).Text = Nombre

                        End Select
                    End If
                End If
            End If

        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' For each selected member entry, removes every member of the envelope with that number. The
    ''' loops run backwards, so a removal does not shift positions still to be visited. For example,
    ''' members 2, 5, 2 with 2 removed: Z=2 removes, Z=1 keeps, Z=0 removes, leaving only 5.
    ''' </summary>
    Private Sub BEnvolQuitar_Click(sender As Object, e As EventArgs) Handles BEnvolQuitar.Click
        Try

            If LvEnvol.SelectedItems.Count = 0 Then
                MsgBox("Seleccione la envolvente")
            Else
                Dim IdE As Integer = LvEnvol.SelectedItems(0).Text.A_Integer(False)
                If IdE > 0 Then

                    Select Case TabC.SelectedIndex
                        Case 1

                            For Each s As String In LiSeleccionados.SelectedItems

                                Dim Estado As Integer = EVROLIN.Datos.VCad(s, "-").Trim

                                ' State members are indexed from 0 and are removed by object
                                ' reference.
                                For Z = Estr.ColEnvol(IdE).ColEnvolElem.Count - 1 To 0 Step -1

                                    If Estr.ColEnvol(IdE).ColEnvolElem(Z).Estado = Estado Then
                                        Estr.ColEnvol(IdE).ColEnvolElem.Remove(Estr.ColEnvol(IdE).ColEnvolElem(Z))
                                    End If
                                Next
                            Next

                            EnvRellenaListaEstadosEnvActual()

                        Case 3
                            For Each s As String In LiSeleccionados.SelectedItems

                                Dim Combi As Integer = EVROLIN.Datos.VCad(s, "-").Trim

                                ' Combination members are indexed from 1 and are removed by
                                ' position.
                                For Z = Estr.ColCEnvComb(IdE).ColCEnvCombElem.Count To 1 Step -1

                                    If Estr.ColCEnvComb(IdE).ColCEnvCombElem(Z).Combi = Combi Then
                                        Estr.ColCEnvComb(IdE).ColCEnvCombElem.Remove(Z)
                                    End If
                                Next
                            Next

                            EnvRellenaCombinacionesEnvActual()
                    End Select
                    Estr.HayCambios = True
                Else
                    MsgBox("Seleccione la envolvente")
                End If
            End If


        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The same close action is shared by the toolbars of the three tabs.
    ''' </summary>
    Private Sub TSB_EstadosCerrar_Click(sender As Object, e As EventArgs) Handles TSB_EstadosCerrar.Click, TSB_EnvolventesCerrar.Click, TSB_CombinacionesCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes ColTiposEstado to the type editor. After the dialog, HayCambios is set whatever the
    ''' user did, and the state list is rebuilt so that type names are resolved again.
    ''' </summary>
    Private Sub TSB_EstadosTipos_Click(sender As Object, e As EventArgs) Handles TSB_EstadosTipos.Click
        Try
            Dim F As New FTiposEstados
            F.ColTipE = Estr.ColTiposEstado
            F.ShowDialog()
            Estr.HayCambios = True
            RellenaListaEstados()

            F.Dispose()

        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_EstadosNuevo_Click(sender As Object, e As EventArgs) Handles TSB_EstadosNuevo.Click
        Try
            Dim F As New FEstado
            F.Estr = Estr
            ' This handler passes 0, whereas TSB_EstadosEditar_Click passes the selected state's
            ' index; the list is rebuilt once the dialog closes.
            F.Estado = 0
            F.ShowDialog()
            RellenaListaEstados()

            F.Dispose()


        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_EstadosEditar_Click(sender As Object, e As EventArgs) Handles TSB_EstadosEditar.Click

        Try
            If LV.SelectedItems.Count = 0 Then
                MsgBox("Seleccione el estado a editar")
            Else

                ' The first column holds the state's one-based index, as written by
                ' RellenaListaEstados.
                Dim EstadoGuardado As Integer = LV.SelectedItems(0).Text.A_Integer(False)
                If EstadoGuardado > 0 Then

                    Dim F As New FEstado
                    F.Estr = Estr
                    F.Estado = EstadoGuardado
                    F.ShowDialog()
                    RellenaListaEstados()

                    F.Dispose()
                End If

            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_EstadosBorrar_Click(sender As Object, e As EventArgs) Handles TSB_EstadosBorrar.Click

        Try
            If LV.SelectedItems.Count > 0 Then

                Dim Id As Integer = LV.SelectedItems(0).Text.A_Integer(False)
                If Id > 0 Then

                    If MsgBox("¿Desea borrar el estado de carga actual y todas las acciones que contiene?", vbYesNo) = vbYes Then

                        ' The list is then rebuilt by RellenaListaEstados, which numbers the rows
                        ' by position from 1 to Count.
                        Estr.ColEstados.Remove(Id, Estr)
                        Estr.HayCambios = True
                        RellenaListaEstados()
                    End If
                End If

            Else
                MsgBox("Seleccione el estado a borrar")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region


#Region "Combinaciones"

    ''' <summary>
    ''' Returns the index shown in the first column of the selected LvCombi row. It returns the
    ''' default 0 when no row is selected or the text does not give a positive number, and shows a
    ''' warning only when DarMensaje is True.
    ''' </summary>
    Private Function DimeCombinacionActual(Optional DarMensaje As Boolean = False) As Integer
        Try


            If LvCombi.SelectedItems.Count > 0 Then

                Dim Id As Integer = LvCombi.SelectedItems(0).Text.A_Integer(False)
                If Id > 0 Then
                    Return Id
                Else
                    If DarMensaje Then MsgBox("Seleccione combinación")
                End If
            Else
                If DarMensaje Then MsgBox("Seleccione combinación")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_CombinacionesBorrar_Click(sender As Object, e As EventArgs) Handles TSB_CombinacionesBorrar.Click

        Try
            ' Passing True makes the helper warn when nothing is selected; 0 then skips the
            ' deletion.
            Dim Combi As Integer = DimeCombinacionActual(True)
            If Combi > 0 Then
                ' The prompt includes the combination's index, and nothing is removed unless the
                ' user answers Yes.
                If MsgBox("¿Desea borrar la combinación actual (" & Combi & ")?", vbYesNo) = vbYes Then
                    Estr.ColCombi.Remove(Combi, Estr)
                    Estr.HayCambios = True
                    RellenaListaCombinaciones()
                End If
            End If

        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

End Class
