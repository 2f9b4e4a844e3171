' Keeps a list of combinations held in Estr.ColCombi and a detail panel for the selected one, with
' two lists of its elements: states (Tipo 0) and envelopes (Tipo 1), each shown with its factor
' and a chi-scaled factor. Selecting a row in LvCombi drives the rest: the detail controls load
' from that combination, Rellena_Est_El and Rellena_Env_El rebuild the element lists, and
' ColocarChis fills their last two columns. Control events write straight back to the selected
' combination, and edits set Estr.HayCambios. Envelope creation and deletion act on the collection
' that matches the active TabC tab, and a last group of handlers drives the load-list panels.
Imports EVROLIN
Imports TallaVik

Partial Public Class FHipo
    Inherits System.Windows.Forms.Form


#Region "COMBINACIONES"

#Region "COMBINACIONES"

    ''' <summary>
    ''' Rebuilds LvCombi from Estr.ColCombi and tries to keep the same row selected. It clears both
    ''' element lists and hides the detail group first, so they show only once a selection event
    ''' reloads them.
    ''' </summary>
    Private Function RellenaListaCombinaciones() As Boolean

        Dim N As Integer
        Dim EstaSel As Integer

        Dim HayElementos As Boolean

        Try
            ' -1 means nothing was selected before the rebuild.
            EstaSel = -1
            If LvCombi.SelectedItems.Count > 0 Then
                EstaSel = LvCombi.SelectedItems(0).Index
            End If

            LvCombi.Items.Clear()
            LVEst.Items.Clear()
            LVEnv.Items.Clear()

            GrCombinacion.Visible = False

            With Estr.ColCombi
                Dim N2 As Integer = .Count
                ' ColCombi is 1-based, so the first column holds the same number that
                ' DimeCombinacionActual and the other handlers use as the key.
                For N = 1 To N2
                    With LvCombi.Items.Add(N.ToString)
                        .SubItems.Add(Estr.ColCombi(N).Nombre)
                        .SubItems.Add(Estr.ColCombi(N).TipoCombinacion)
                    End With
                    HayElementos = True
                Next
            End With

            If HayElementos Then

                ' A stale index falls back to the first row. For example, if row 4 was selected
                ' and only 3 combinations remain, row 0 is selected. Selecting a row raises
                ' LvCombi_SelectedIndexChanged, which reloads the detail panel.
                If EstaSel >= 0 And EstaSel <= LvCombi.Items.Count - 1 Then
                Else
                    EstaSel = 0
                End If

                LvCombi.Items.Item(EstaSel).Selected = True

            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Also raised when LvCombi_SelectedIndexChanged sets Checked while loading a combination. In
    ''' that case it writes back the value it just read.
    ''' </summary>
    Private Sub ChSegundoOrden_CheckedChanged(sender As Object, e As EventArgs) Handles ChSegundoOrden.CheckedChanged

        Try
            Dim N As Integer = DimeCombinacionActual(False)
            If N > 0 Then
                Estr.ColCombi(N).CalcularSegundoOrden = ChSegundoOrden.Checked
            End If
            ' A second-order combination cannot take envelopes. BComAgregarEnvol_Click checks the
            ' same rule, and the selection handler locks this checkbox once envelopes exist.
            BComAgregarEnvol.Enabled = Not ChSegundoOrden.Checked
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub TSB_CombinacionesNueva_Click(sender As Object, e As EventArgs) Handles TSB_CombinacionesNueva.Click

        Try
            Dim Nm As String
            ' InputBox returns an empty string both for an empty entry and for Cancel, so either
            ' one still creates a combination, named "--".
            Nm = InputBox("Nombre de la combinación de estados:")
            If Nm = "" Then
                Nm = "--"
            End If
            Estr.ColCombi.Add(Nm, False, False, "")
            Estr.HayCambios = True
            RellenaListaCombinaciones()
            ' The new combination is appended, so it is the last row after the rebuild.
            LvCombi.Items(LvCombi.Items.Count - 1).Selected = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub TSB_NuevaEnvolvente_Click(sender As Object, e As EventArgs) Handles TSB_NuevaEnvolvente.Click

        Try

            ' Only tab 1 (state envelopes) and tab 3 (combination envelopes) add anything. On
            ' other tabs nothing is created, but HayCambios is still set.
            Select Case TabC.SelectedIndex

                Case 1
                    Dim Nm = InputBox("Nombre de la envolvente de estados:")
                    If Nm = "" Then
                        MITEVEX.Util.DarMensaje("Cancelado")
                    Else
                        Estr.ColEnvol.Add(Nm, False, False, "")
                        RellenaEnvolventes()
                        ' Selects the row at zero-based position Count - 1 of the collection that
                        ' was just extended.
                        LvEnvol.Items(Estr.ColEnvol.Count - 1).Selected = True
                    End If

                Case 3
                    Dim Nm = InputBox("Nombre de la envolvente de combinaciones:")
                    If Nm = "" Then
                        MITEVEX.Util.DarMensaje("Cancelado")
                    Else
                        Estr.ColCEnvComb.Add(Nm, False, False, "")
                        RellenaEnvolventes()
                        LvEnvol.Items(Estr.ColCEnvComb.Count - 1).Selected = True
                    End If

            End Select

            Estr.HayCambios = True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub TSB_BorrarEnvolvente_Click(sender As Object, e As EventArgs) Handles TSB_BorrarEnvolvente.Click

        Try

            If LvEnvol.SelectedItems.Count = 0 Then
                MsgBox("Seleccione el estado a borrar")
            Else
                ' The first column holds the envelope number. A value of 0 or less is ignored
                ' without a message.
                Dim NE As Integer = LvEnvol.SelectedItems(0).Text.A_Integer
                If NE > 0 Then
                    If MsgBox("¿Está seguro de que desea borrar la envolvente actual?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The tab decides which collection loses the entry. The state-envelope
                        ' collection also receives Estr in its Remove call.
                        Select Case TabC.SelectedIndex

                            Case 1
                                Estr.ColEnvol.Remove(NE, Estr)

                            Case 3
                                Estr.ColCEnvComb.Remove(NE)

                        End Select

                        RellenaEnvolventes()
                    End If
                End If
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads every detail control from the selected combination, or clears and disables them when N
    ''' is 0.
    ''' </summary>
    Private Sub LvCombi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvCombi.SelectedIndexChanged

        Try
            Dim N As Integer = DimeCombinacionActual(False)

            LVEst.Items.Clear()
            LVEnv.Items.Clear()

            If N > 0 Then
                GrCombinacion.Visible = True
            Else
                GrCombinacion.Visible = False
            End If

            If N > 0 Then
                TNombreCombi.Text = Estr.ColCombi(N).Nombre

                ' Setting these Checked values raises their CheckedChanged handlers, which write
                ' the same values back into the combination.
                ChDimPilares.Checked = Estr.ColCombi(N).DimSoportes
                ChZapatas.Checked = Estr.ColCombi(N).DimZapatas
                ChSegundoOrden.Checked = Estr.ColCombi(N).CalcularSegundoOrden

                ' Accepts short and long spellings of each type, with or without the ELU- prefix,
                ' in any letter case. Unknown text maps to index 0. When the index changes,
                ' CoTipoCombi_SelectedIndexChanged stores the combo's text in TipoCombinacion, so
                ' an alias such as "elu-p" is replaced by the text of item 1.
                Select Case UCase(Estr.ColCombi(N).TipoCombinacion)

                    Case "P", "PERMANENTE", "ELU-P", "ELU-PERMANENTE"
                        CoTipoCombi.SelectedIndex = 1

                    Case "T", "TRANSITORIO", "ELU-T", "ELU-TRANSITORIO"
                        CoTipoCombi.SelectedIndex = 2

                    Case "A", "ACCIDENTAL", "ELU-A", "ELU-ACCIDENTAL"
                        CoTipoCombi.SelectedIndex = 3

                    Case "S", "SÍSMICO", "SISMICO", "ELU-S", "ELU-SÍSMICO", "ELU-SISMICO"
                        CoTipoCombi.SelectedIndex = 4

                    Case "ELS-P", "ELS-POCO_PROBABLE"
                        CoTipoCombi.SelectedIndex = 5

                    Case "ELS-F", "ELS-FRECUENTE"
                        CoTipoCombi.SelectedIndex = 6

                    Case "ELS-C", "ELS-CUASIPERMANENTE"
                        CoTipoCombi.SelectedIndex = 7

                    Case Else
                        CoTipoCombi.SelectedIndex = 0

                End Select


                ChDimPilares.Enabled = True
                ' The envelope list must be filled before the check below, because the
                ' second-order checkbox is locked whenever the combination already holds
                ' envelopes.
                Rellena_Env_El()
                If LVEnv.Items.Count > 0 Then
                    ChSegundoOrden.Enabled = False
                Else
                    ChSegundoOrden.Enabled = True
                End If

            Else

                ChDimPilares.Checked = False
                ChDimPilares.Enabled = False

                ChSegundoOrden.Checked = False
                ChSegundoOrden.Enabled = False

                If CoTipoCombi.Items.Count > 0 Then
                    CoTipoCombi.SelectedIndex = 0
                End If

            End If

            Rellena_Est_El()
            Rellena_Env_El()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds LVEnv from the envelope elements (Tipo 1) of the selected combination. Each row has
    ''' six cells: number, envelope name, "Si" if determinant, factor, a blank chi cell, and the
    ''' factor again. ColocarChis overwrites the last two cells.
    ''' </summary>
    Private Sub Rellena_Env_El()

        Try
            Dim N As Integer

            Dim NC As Integer = DimeCombinacionActual(False)

            LVEnv.Items.Clear()

            ' NC = 0 means no combination is selected. The list is left empty.
            If NC = 0 Then Exit Sub

            With Estr.ColCombi(NC).ColCombiElem

                Dim NM As Integer = .Count

                Dim OElem As CCombiElem

                For N = 1 To NM

                    OElem = .Item(N)

                    If OElem.Tipo = 1 Then

                        Dim LI As New ListViewItem(Format(OElem.Elem, ""))
                        With LI
                            ' Elem is the envelope's key in Estr.ColEnvol.
                            .SubItems.Add(Estr.ColEnvol.Item(OElem.Elem).Nombre)

                            If OElem.Determinante Then
                                .SubItems.Add("Si")
                            Else
                                .SubItems.Add("")
                            End If

                            .SubItems.Add(Format(OElem.Factor, ""))
                            .SubItems.Add("")
                            .SubItems.Add(Format(OElem.Factor, ""))
                        End With
                        LVEnv.Items.Add(LI)

                    End If

                    OElem = Nothing

                Next

                ColocarChis()

            End With


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors Rellena_Env_El for the state elements (Tipo 0) of the selected combination. It takes
    ''' names from Estr.ColEstados and uses the same six-cell layout.
    ''' </summary>
    Private Sub Rellena_Est_El()

        Try
            Dim N As Integer
            Dim S As String

            Dim NC As Integer = DimeCombinacionActual(False)

            LVEst.Items.Clear()

            If NC = 0 Then Exit Sub
            ' With no combinations at all, ColCombi(NC) would be invalid even if NC were non-zero.
            If Estr.ColCombi.Count = 0 Then Exit Sub

            With Estr.ColCombi(NC).ColCombiElem

                Dim NM As Integer = .Count

                Dim OElem As CCombiElem

                For N = 1 To NM

                    OElem = .Item(N)

                    If OElem.Tipo = 0 Then

                        If OElem.Determinante Then
                            S = "Si"
                        Else
                            S = ""
                        End If

                        Dim LI As New ListViewItem(Format(OElem.Elem, ""))
                        With LI
                            .SubItems.Add(Estr.ColEstados.Item(OElem.Elem).Nombre)
                            .SubItems.Add(S)
                            .SubItems.Add(Format(OElem.Factor, ""))
                            .SubItems.Add("")
                            .SubItems.Add(Format(OElem.Factor, ""))
                        End With
                        LVEst.Items.Add(LI)

                    End If

                    OElem = Nothing

                Next

                ColocarChis()

            End With


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills column 4 of each row in both element lists with the chi value from Estr.DimeChi, and
    ''' column 5 with chi times the factor in column 3. For example, factor 1.35 and chi 0.7 give
    ''' 0.945. It reads factors from the list cells rather than the model, so the lists must be
    ''' filled first.
    ''' </summary>
    Private Function ColocarChis() As Boolean

        Try

            Dim i As Integer
            Dim NC As Integer
            Dim NE As Integer
            Dim Chis As Double
            Dim Coef As Double

            NC = DimeCombinacionActual(False)

            If NC >= 0 Then

                For i = 0 To LVEst.Items.Count - 1

                    NE = LVEst.Items.Item(i).Text.A_Integer

                    ' The middle argument chooses the element kind: 0 for states, 1 for envelopes,
                    ' matching Tipo.
                    Chis = Estr.DimeChi(NC, 0, NE)

                    Coef = LVEst.Items.Item(i).SubItems.Item(3).Text.A_Double

                    ' Rows built by Rellena_Est_El already have six cells, so the cells are
                    ' overwritten. Insert is used only for shorter rows.
                    If LVEst.Items.Item(i).SubItems.Count > 4 Then
                        LVEst.Items.Item(i).SubItems.Item(4).Text = Chis
                    Else
                        LVEst.Items.Item(i).SubItems.Insert(4, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Chis))
                    End If

                    If LVEst.Items.Item(i).SubItems.Count > 5 Then
                        LVEst.Items.Item(i).SubItems.Item(5).Text = Chis * Coef
                    Else
                        LVEst.Items.Item(i).SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Chis * Coef))
                    End If

                Next

                For i = 0 To LVEnv.Items.Count - 1

                    NE = LVEnv.Items.Item(i).Text.A_Integer

                    Chis = Estr.DimeChi(NC, 1, NE)

                    Coef = LVEnv.Items.Item(i).SubItems.Item(3).Text.A_Double

                    If LVEnv.Items.Item(i).SubItems.Count > 4 Then
                        LVEnv.Items.Item(i).SubItems.Item(4).Text = Chis
                    Else
                        LVEnv.Items.Item(i).SubItems.Insert(4, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Chis))
                    End If

                    If LVEnv.Items.Item(i).SubItems.Count > 5 Then
                        LVEnv.Items.Item(i).SubItems.Item(5).Text = Chis * Coef
                    Else
                        LVEnv.Items.Item(i).SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Chis * Coef))
                    End If

                Next

                ' Returns True only on this path. Otherwise the Function returns the default
                ' False.
                Return True

            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Function

    Private Sub ChDimPilares_CheckedChanged(sender As Object, e As EventArgs) Handles ChDimPilares.CheckedChanged

        Try
            Dim N As Integer = DimeCombinacionActual(False)
            If N > 0 Then
                Estr.ColCombi(N).DimSoportes = ChDimPilares.Checked
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' After storing the new type it recomputes the chi columns, because the chi values are read
    ''' with the combination number.
    ''' </summary>
    Private Sub CoTipoCombi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoCombi.SelectedIndexChanged

        Try
            Dim N As Integer = DimeCombinacionActual(False)
            If N > 0 Then
                Estr.ColCombi(N).TipoCombinacion = CoTipoCombi.Text
                ColocarChis()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds each state selected in ListEstados to the current combination, asking for a factor for
    ''' each one. Cancelling the factor prompt skips that state only.
    ''' </summary>
    Private Sub BComAgregarEstado_Click(sender As Object, e As EventArgs) Handles BComAgregarEstado.Click

        Dim N As Integer
        Dim S As String
        Dim Nel As Integer

        Dim Coef As Double
        Dim Det As Boolean

        Try
            N = DimeCombinacionActual(True)

            If N > 0 Then

                With ListEstados
                    For Each S In .SelectedItems
                        ' The state number is read from the list text by Datos.VCad with "-". A
                        ' text that does not convert to Integer throws, and the Catch reports it
                        ' and ends the loop.
                        Nel = Datos.VCad(S, "-").Trim
                        If Nel > 0 Then
                            Dim R As String = "1"
                            If MITEVEX.Util.StrInputBox("Valor del coeficiente de mayoración", R) Then
                                Coef = R.A_Double
                                Dim TipoEst As String = Estr.ColEstados(Nel).TipoEstado
                                Det = False
                                ' The "determinant" question is asked only for states with a real
                                ' type ("" and "_" mean none) whose type is Variable. All others
                                ' are stored as not determinant.
                                Select Case TipoEst
                                    Case Is = "", "_"
                                        Det = False
                                    Case Else
                                        If Estr.ColTiposEstado.Item(TipoEst).Tipo = ClTipoEstado.TiposEstado.Variable Then
                                            If MsgBox("¿Es la acción variable determinante?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                                Det = True
                                            Else
                                                Det = False
                                            End If
                                        End If
                                End Select
                                ' The 0 marks a state element. Adding the same state twice creates
                                ' two entries.
                                Estr.ColCombi(N).ColCombiElem.Add(0, Nel, Coef, Det, "")
                                Estr.HayCambios = True
                                Rellena_Est_El()
                                ColocarChis()
                            End If
                        End If
                    Next
                End With

                EnvRellenaListaEstadosEnvActual()

                Estr.HayCambios = True

            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as BComAgregarEstado_Click, but it adds envelopes (Tipo 1) from ListEnvol and
    ''' reads their type through DimeTipoEnvolventeEstados.
    ''' </summary>
    Private Sub BComAgregarEnvol_Click(sender As Object, e As EventArgs) Handles BComAgregarEnvol.Click

        Dim N As Integer
        Dim S As String
        Dim Nel As Integer

        Dim Coef As Double
        Dim Det As Boolean

        Try
            N = DimeCombinacionActual(True)

            If N > 0 Then

                ' The rule is enforced only when the checkbox is visible. A hidden checked box
                ' does not block envelopes.
                If ChSegundoOrden.Visible = True Then
                    If ChSegundoOrden.Checked Then
                        MsgBox("NO SE PUEDEN PONER ENVOLVENTES EN COMBINACIONES CON P-DELTA.")
                        Exit Sub
                    End If
                End If

                With ListEnvol
                    For Each S In .SelectedItems
                        Nel = Datos.VCad(S, "-").Trim
                        If Nel > 0 Then
                            Dim R As String = "1"
                            If MITEVEX.Util.StrInputBox("Valor del coeficiente de mayoración", R) Then
                                Coef = R.A_Double
                                Dim TipoEnv As String = Estr.DimeTipoEnvolventeEstados(Nel)
                                Det = False
                                Select Case TipoEnv
                                    Case Is = "", "_"
                                        Det = False
                                    Case Else
                                        If Estr.ColTiposEstado.Item(TipoEnv).Tipo = ClTipoEstado.TiposEstado.Variable Then
                                            If MsgBox("¿Es la acción variable determinante?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                                Det = True
                                            Else
                                                Det = False
                                            End If
                                        End If
                                End Select
                                Estr.ColCombi(N).ColCombiElem.Add(1, Nel, Coef, Det, "")
                                Estr.HayCambios = True
                                Rellena_Env_El()
                                ColocarChis()
                            End If
                        End If
                    Next
                End With

                EnvRellenaListaEstadosEnvActual()

                Estr.HayCambios = True

            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' For each selected row it removes every state entry (Tipo 0) with that number from the
    ''' combination, so duplicates go as well.
    ''' </summary>
    Private Sub BComQuitarEstado_Click(sender As Object, e As EventArgs) Handles BComQuitarEstado.Click

        Dim N As Integer

        Try
            N = DimeCombinacionActual(True)

            If N > 0 Then

                For Each OMod As ListViewItem In LVEst.SelectedItems

                    Dim Nm As Integer = OMod.Text

                    If Nm > 0 Then

                        With Estr.ColCombi(N).ColCombiElem

                            Dim Nest As Integer
                            Dim NestM As Integer

                            NestM = .Count

                            ' Walks backwards so that removing an entry does not shift the
                            ' positions still to be visited.
                            For Nest = NestM To 1 Step -1
                                If .Item(Nest).Tipo = 0 Then
                                    If .Item(Nest).Elem = Nm Then .Remove(Nest)
                                End If
                            Next

                        End With

                        Estr.HayCambios = True
                        Rellena_Est_El()
                        ColocarChis()

                    End If

                Next

                EnvRellenaListaEstadosEnvActual()

            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Removes envelope entries (Tipo 1) the same way as BComQuitarEstado_Click removes states.
    ''' </summary>
    Private Sub BComQuitarEnvol_Click(sender As Object, e As EventArgs) Handles BComQuitarEnvol.Click

        Dim N As Integer

        Try
            N = DimeCombinacionActual(True)

            If N > 0 Then

                For Each OMod As ListViewItem In LVEnv.SelectedItems

                    Dim Nm As Integer = OMod.Text

                    If Nm > 0 Then

                        With Estr.ColCombi(N).ColCombiElem

                            Dim Nest As Integer
                            Dim NestM As Integer

                            NestM = .Count

                            For Nest = NestM To 1 Step -1
                                If .Item(Nest).Tipo = 1 Then
                                    If .Item(Nest).Elem = Nm Then .Remove(Nest)
                                End If
                            Next

                        End With

                        Estr.HayCambios = True
                        Rellena_Env_El()
                        ColocarChis()

                    End If

                Next

                EnvRellenaListaEstadosEnvActual()

            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

#End Region

#End Region

#Region "ESTADOS"

    Private Sub TSB_Acciones_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_Acciones.CheckedChanged
        Try
            ' The loads panel is filled only when it is shown, not each time it is hidden.
            SplitEstados.Panel2Collapsed = Not TSB_Acciones.Checked

            If TSB_Acciones.Checked Then RellenarListaCargas()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Editar_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_Editar.CheckedChanged
        Try
            ' Shows the edit panel and its selection tools together. Any error here is swallowed
            ' without a message.
            SplitCargas.Panel2Collapsed = Not TSB_Editar.Checked

            TSB_ActSeleccion.Visible = TSB_Editar.Checked
            LSeleccion.Visible = TSB_Editar.Checked
            TSB_BorrarSeleccion.Visible = TSB_Editar.Checked

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        MITEVEX.Form.Control.LV.Copiar(LVCargas)
    End Sub

    Private Sub TSB_RellenaLista_Click(sender As Object, e As EventArgs) Handles TSB_RellenaLista.Click
        RellenarListaCargas()
    End Sub

    ''' <summary>
    ''' Any of the six option boxes refills the load list with the current choice.
    ''' </summary>
    Private Sub _o_d_1_CheckedChanged(sender As Object, e As EventArgs) Handles _o_d_3.CheckedChanged, _o_d_1.CheckedChanged, _o_d_2.CheckedChanged, _o_d_4.CheckedChanged, _o_d_5.CheckedChanged, _o_d_6.CheckedChanged
        RellenarListaCargas()
    End Sub

    ''' <summary>
    ''' Returns the number in the first column of the first selected row of LV. With no selection,
    ''' or if parsing fails, it returns 0, the Integer default of a Function that ends without
    ''' Return.
    ''' </summary>
    Private Function DimeEstado() As Integer

        Try

            If LV.SelectedItems.Count > 0 Then
                Return LV.SelectedItems(0).Text.A_Integer
            End If

        Catch ex As Exception

        End Try

    End Function

#End Region

End Class
