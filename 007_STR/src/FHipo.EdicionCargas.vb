' Form handlers for editing the loads of the selected load state: node loads and bar loads are
' listed in LVCargas, edited through text fields, and updated, bulk-valued or deleted in
' Estr.ColEstados(Est), while two handlers at the end edit the current load combination.
' DimeEstado supplies the state index and Orden holds the order number of the load being edited,
' which is the key into ColCargasNudo or ColCargasBarra. After each change Estr.HayCambios is set
' and RellenarListaCargas rebuilds the list. RaNudos decides whether the node or bar side of the
' form and its collections are used.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports MITEVEX
Imports TallaVik
Partial Public Class FHipo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two modes: with Seleccion False it removes the single load at Orden; with True it
    ''' removes every selected list item after confirmation. It returns True whenever no exception
    ''' reaches the Catch, even if nothing was removed; after an error the function value stays
    ''' False.
    ''' </summary>
    Private Function BorrarCargaNudo(ByVal Seleccion As Boolean) As Boolean
        Dim Borradas As Integer
        Try
            Dim Ord As Integer
            Dim Est As Integer
            Dim Direccion As Integer
            Dim N As Integer
            Est = DimeEstado()
            If Est > 0 Then
                Direccion = DimeDireccionCargaNudo()
                ' Single mode needs a positive state and a non-zero Orden, since order 0 means no
                ' load is loaded in the editor.
                If Seleccion = False Then
                    If (Est <> 0) And (Orden <> 0) Then
                        Estr.ColEstados(Est).ColCargasNudo.Remove(Orden)
                        RellenarListaCargas()
                        VaciarEd()
                        Estr.HayCambios = True
                    Else
                        MsgBox("Nada que borrar!")
                    End If
                Else
                    If MsgBox("¿Está seguro de que desea borrar la selección?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The editor is cleared first because Orden may point at a load this pass
                        ' removes or renumbers.
                        VaciarEd()
                        For Each o As System.Windows.Forms.ListViewItem In LVCargas.SelectedItems
                            Ord = DimeNumeroOrden(o)
                            Estr.ColEstados(Est).ColCargasNudo.Remove(Ord)
                            LVCargas.Items.Remove(o)
                            ' Each remaining item whose number is above the removed one is renamed
                            ' one lower. For example, removing 2 from N1..N4 turns N3 into N2 and
                            ' N4 into N3, so later selected items are removed by their shifted
                            ' numbers.
                            For i As Integer = 0 To LVCargas.Items.Count - 1
                                N = DimeNumeroOrden(LVCargas.Items(i))
                                If N > Ord Then
                                    LVCargas.Items(i).Name = "N" & CStr(N - 1)
                                End If
                            Next
                            Borradas += 1
                            Estr.HayCambios = True
                        Next
                        MsgBox(CStr(Borradas) & " cargas borradas")
                        ' The list is rebuilt from the collection after the loop, so the renamed
                        ' items are replaced once the deletion ends.
                        RellenarListaCargas()
                    End If
                End If
            Else
                MsgBox("¿Estado?")
            End If
            BorrarCargaNudo = True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shared handler for the eight load-type option buttons; it shows only the value and length
    ''' fields that the checked type uses.
    ''' </summary>
    Private Sub _o_t_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _o_t_1.CheckedChanged, _
                                                     _o_t_2.CheckedChanged, _
                                                     _o_t_3.CheckedChanged, _
                                                     _o_t_4.CheckedChanged, _
                                                     _o_t_5.CheckedChanged, _
                                                     _o_t_6.CheckedChanged, _
                                                     _o_t_7.CheckedChanged, _
                                                     _o_t_8.CheckedChanged
        Try
            ' Resetting Orden stops the update and delete buttons from acting on a load picked
            ' before the type changed.
            Orden = 0
            ' The direction fields are shown by default and hidden only for type 5 below; if no
            ' option is checked they stay visible.
            p_dir.Visible = True
            t_dir.Visible = True
            p_ddb.Visible = True
            If _o_t_1.Checked Then
                '' Uniforme
                t_v2.Visible = False
                p_v2.Visible = False
                t_l1.Visible = True
                p_l1.Visible = True
                t_l2.Visible = False
                p_l2.Visible = False
            ElseIf _o_t_2.Checked Or _o_t_6.Checked Or _o_t_7.Checked Then
                '' puntual o peso_propio
                t_v2.Visible = False
                p_v2.Visible = False
                t_l1.Visible = False
                p_l1.Visible = False
                t_l2.Visible = False
                p_l2.Visible = False
            ElseIf _o_t_3.Checked Or _o_t_8.Checked Then
                '' triangular
                t_v2.Visible = False
                p_v2.Visible = False
                t_l1.Visible = True
                p_l1.Visible = True
                t_l2.Visible = True
                p_l2.Visible = True
            ElseIf _o_t_4.Checked Then
                '' trapecial
                t_v2.Visible = True
                p_v2.Visible = True
                t_l1.Visible = True
                p_l1.Visible = True
                t_l2.Visible = True
                p_l2.Visible = True
            ElseIf _o_t_5.Checked Then
                '' distribuida general
                t_v2.Visible = False
                p_v2.Visible = False
                t_l1.Visible = False
                p_l1.Visible = False
                t_l2.Visible = False
                p_l2.Visible = False
                p_dir.Visible = False
                t_dir.Visible = False
                p_ddb.Visible = False
            End If
            ' The list is refilled so it matches the newly chosen load type.
            RellenarListaCargas()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the load list moves focus to the node field or the bar field, whichever side
    ''' RaNudos selects. Any error here is ignored without a message.
    ''' </summary>
    Private Sub LVCargas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVCargas.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then ''Return
                If RaNudos.Checked Then
                    t_nudo.Focus()
                Else
                    t_barra.Focus()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub LVCargas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVCargas.SelectedIndexChanged
        Try
            ' Only the first selected item fills the edit fields; with no selection the fields
            ' keep their values.
            If LVCargas.SelectedItems.Count > 0 Then
                RellenarDatosElemento(LVCargas.SelectedItems(0))
            Else

            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
        Try
            Dim Est As Integer = DimeEstado()

            ' Loads are listed only when a state is selected and TSB_Acciones is checked;
            ' otherwise the list is emptied so it never shows loads of another selection.
            If Est > 0 And TSB_Acciones.Checked Then
                RellenarListaCargas()
            Else
                LVCargas.Items.Clear()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_Editar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Editar.Click

    End Sub

    ''' <summary>
    ''' Gives one value to every selected load. The current field text is offered as the default,
    ''' and cancelling either prompt exits with nothing changed.
    ''' </summary>
    Private Sub TSB_ActSeleccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_ActSeleccion.Click
        Try
            Dim NValor As String
            Dim NValor2 As String = ""
            Dim Est As Integer
            Dim i As Integer
            Dim N As Integer
            Est = DimeEstado()
            ' Without a positive state index there is no collection to write to.
            If Est <= 0 Then
                Exit Sub
            End If
            If RaNudos.Checked Then
                NValor = t_v.Text
            Else
                NValor = t_v1.Text
                If t_v2.Visible = True Then
                    NValor2 = t_v2.Text
                End If
            End If
            Dim ss As String = Format(NValor, "")
            ' StrInputBox hands the edited text back in ss, and True means the user accepted it.
            If Util.StrInputBox("Valor de la carga para toda la selección:", ss, True, False, "", False, False, False, False) = True Then
                NValor = ss
                ' The zero check compares text, so only exactly "0" asks for confirmation; "0.0"
                ' or "00" pass without it.
                If NValor = "0" Then
                    If MsgBox("¿Desea añadir una carga igual a cero?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                ' A second value is asked for only when the V2 field is visible, which the type
                ' handler allows only for type 4.
                If t_v2.Visible = True Then
                    ss = Format(NValor2, "")
                    If Util.StrInputBox("Valor de la carga V2 para toda la selección:", ss, True, False, "", False, False, False, False) = True Then
                        NValor2 = ss
                        If NValor2 = "0" Then
                            If MsgBox("¿Desea añadir una carga V2 igual a cero?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                Exit Sub
                            End If
                        End If
                    Else
                        Exit Sub
                    End If
                End If


                ' All items are scanned and only the selected ones are used; DimeNumeroOrden gives
                ' the index into the state's load collection.
                For i = 0 To LVCargas.Items.Count - 1
                    If LVCargas.Items(i).Selected = True Then
                        N = DimeNumeroOrden(LVCargas.Items(i))
                        If RaNudos.Checked = True Then
                            ' Node loads store a number: the text is evaluated against
                            ' Estr.Parametros when it is set. Bar loads store the raw text in
                            ' sV1/sV2 instead.
                            Estr.ColEstados(Est).ColCargasNudo(N).Carga = CParametro.Evalua(NValor, Estr.Parametros, 0)
                        Else
                            Estr.ColEstados(Est).ColCargasBarra(N).sV1 = NValor
                            If t_v2.Visible = True Then
                                Estr.ColEstados(Est).ColCargasBarra(N).sV2 = NValor2
                            End If

                        End If

                    End If
                Next
                Estr.HayCambios = True
                RellenarListaCargas()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub t_barra_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_barra.TextChanged
        ' The bar field's bounds are 0 and the number of bars in Estr.ColBarras.
        If ModSubs.Ajustar_Rango(t_barra, 0, Estr.ColBarras.Count) = False Then
            Exit Sub
        End If
    End Sub


    Private Sub b_act_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_act_n.Click
        Try
            Dim Est As Integer
            Dim Direccion As Integer
            Est = DimeEstado()
            ' The direction combo is zero-based and the stored direction is one-based. Index 2
            ' becomes direction 3, and no selection (-1) gives 0, which Actualiza_Carga_Nudo
            ' refuses.
            Direccion = CoCargaNudoDir.SelectedIndex + 1
            If Actualiza_Carga_Nudo(Est, Direccion, Orden) = False Then
                MsgBox("No pude actualizar")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function Actualiza_Carga_Nudo(ByVal Est As Integer, ByVal Direccion As Integer, ByVal I As Integer) As Boolean
        Dim Nudo As Integer
        Dim NValor As Double
        Try
            Nudo = Extensiones.A_Integer(t_nudo.Text, False)
            If Nudo = 0 Then Exit Function
            NValor = Extensiones.A_Double(t_v.Text, False)
            If (Est <> 0) And (Direccion <> 0) And (I <> 0) Then
                ' The load's node, direction and value are all overwritten together, so a partly
                ' filled form still replaces all three.
                With Estr.ColEstados(Est).ColCargasNudo(I)
                    .Nudo = Nudo
                    .Direccion = Direccion
                    .Carga = NValor

                End With
                Estr.HayCambios = True
                RellenarListaCargas()
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Handles both the node and the bar radio buttons, so a single switch can run it twice. Each
    ''' run reads RaNudos.Checked rather than sender, so the panels shown depend only on the current
    ''' choice.
    ''' </summary>
    Private Sub RaNudos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaNudos.CheckedChanged, _
                                                                                                               RaBarras.CheckedChanged
        Try
            If RaNudos.Checked Then
                _p_nudos_0.Visible = True
                _p_nudos_1.Visible = True
                _p_barras_0.Visible = False
                _p_barras_1.Visible = False
            Else
                _p_nudos_0.Visible = False
                _p_nudos_1.Visible = False
                _p_barras_0.Visible = True
                _p_barras_1.Visible = True
            End If
            ' The element number is cleared because it belongs to the other kind of element.
            TNumeroElemento.Text = ""
            RellenarListaCargas()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub Rellena_Carga_Nudo(ByVal Est As Integer, ByVal dd As Integer, ByVal I As Integer)
        Try
            If I = 0 Then
                t_nudo.Text = ""
                t_v.Text = ""
            Else
                If (Est <> 0) And (I <> 0) Then
                    t_nudo.Text = Format(Estr.ColEstados(Est).ColCargasNudo(I).Nudo)
                    t_v.Text = Format(Estr.ColEstados(Est).ColCargasNudo(I).Carga)
                    ' This converts the one-based stored direction back to the zero-based combo
                    ' index that b_act_n_Click adds 1 to.
                    CoCargaNudoDir.SelectedIndex = Estr.ColEstados(Est).ColCargasNudo(I).Direccion - 1
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub b_act_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_act.Click
        Try
            Dim Est As Integer
            Est = DimeEstado()
            ' Updating a bar load needs both a state and a loaded load order; otherwise the click
            ' does nothing.
            If Est > 0 And Orden <> 0 Then
                If Actualiza_Carga_Barra(Est, Orden) = False Then
                    MsgBox("No pude actualizar")
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub _B_Borrar_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_Borrar_0.Click

        ' False asks for the single-load mode, as with BorrarCargaNudo.
        BorrarBarra(False)
    End Sub

    Private Sub t_dir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_dir.TextChanged
        Try
            Dim d As Integer
            ' The direction is bounded to 0..12 before its description is shown in p_ddb; errors
            ' are ignored without a message.
            If Ajustar_Rango(t_dir, 0, 12) = False Then Exit Sub
            d = Extensiones.A_Integer(t_dir.Text, False)
            p_ddb.Text = DimeTextoDireccion(d, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub t_nudo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_nudo.TextChanged
        ' The node field's bounds are 0 and the number of nodes.
        Ajustar_Rango(t_nudo, 0, Estr.ColNudos.Count)
    End Sub

    Private Sub _BBorrarCN_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _BBorrarCN_0.Click

        BorrarCargaNudo(False)
    End Sub

    ''' <summary>
    ''' Deletes the selected loads with the routine for the side currently chosen by RaNudos.
    ''' </summary>
    Private Sub TSB_BorrarSeleccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_BorrarSeleccion.Click
        Try
            If RaNudos.Checked Then
                BorrarCargaNudo(True)
            Else
                BorrarBarra(True)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Renames the current combination on each keystroke. Text is trimmed, and a blank or all-space
    ''' name falls back to "C" plus its number, for example "C3" for combination 3.
    ''' </summary>
    Private Sub TNombreCombi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNombreCombi.TextChanged
        Try
            Dim Ncombi As Integer
            Dim NNombre As String
            Ncombi = DimeCombinacionActual(False)
            ' A result of 0 or less means no combination is current, so nothing is renamed.
            If Ncombi > 0 Then
                NNombre = TNombreCombi.Text
                If NNombre <> "" Then
                    NNombre = NNombre.Trim
                End If
                If NNombre = "" Then
                    NNombre = "C" & Ncombi.ToString
                End If
                Estr.ColCombi(Ncombi).Nombre = NNombre
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the combination list when asked from the toolbar.
    ''' </summary>
    Private Sub TSB_CombiRehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_CombiRehacerLista.Click
        RellenaListaCombinaciones()
    End Sub

    ''' <summary>
    ''' Copies the check box state into the DimZapatas flag of the current combination, if there is
    ''' one.
    ''' </summary>
    Private Sub ChZapatas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChZapatas.CheckedChanged
        Try
            Dim IdCombi As Integer = DimeCombinacionActual(False)
            If IdCombi > 0 Then
                Estr.ColCombi(IdCombi).DimZapatas = ChZapatas.Checked
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub


End Class
