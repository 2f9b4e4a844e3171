''' <summary>
''' Form for viewing and maintaining the loads of the section in z_Seccion, together with that
''' section's load increments. Loads are shown in LV and increments in LvInc; each row's Tag holds
''' the key used to reach the matching item in z_Seccion.Cargas or z_Seccion.IncrementosCarga. Every
''' change goes through the section's collections first, and then the affected ListView is rebuilt
''' from them. The FCarga and FCargasIncrementos dialogs do the actual editing. z_Seccion must be
''' assigned before the form loads, because both list fills read it.
''' </summary>
Public Class FCargas
    ''' <summary>
    ''' Section whose Cargas and IncrementosCarga collections this form reads and changes; the
    ''' caller sets it.
    ''' </summary>
    Public z_Seccion As ClSeccion
    ''' <summary>
    ''' F3 starts a new load and F5 rebuilds both lists. Exceptions are swallowed here, since the
    ''' called routines already report their own errors.
    ''' </summary>
    Private Sub FCargas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            Select Case e.KeyCode
                Case Keys.F3
                    NuevaCarga()
                Case Keys.F5
                    RellenaLV()
                    RellenaLvInc()
            End Select

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills both lists on opening; a missing z_Seccion ends up in the routines' own error
    ''' handlers.
    ''' </summary>
    Private Sub FCargas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            RellenaLV()
            RellenaLvInc()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Delegates the filling of LV to the load collection itself and reports any failure instead of
    ''' throwing it.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            z_Seccion.Cargas.RellenaLV(LV)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as RellenaLV, but for the increments list LvInc.
    ''' </summary>
    Private Function RellenaLvInc() As Boolean
        Try
            z_Seccion.IncrementosCarga.RellenaLV(LvInc)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds only the loads list; the increments list is refreshed by its own button.
    ''' </summary>
    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
        RellenaLV()
    End Sub
    ''' <summary>
    ''' Shared by the F3 key and the New button.
    ''' </summary>
    Private Function NuevaCarga() As Boolean
        Try
            Dim f As New FCarga
            ' Proposes the next order number: with 4 rows listed the new load gets 5.
            f.z_Orden = LV.Items.Count + 1
            f.z_Seccion = z_Seccion
            If f.ShowDialog() = DialogResult.OK Then
                ' Only the load returned by a dialog closed with OK is added, so a cancel leaves
                ' the collection untouched.
                z_Seccion.Cargas.Add(f.z_Carga, Nothing, Nothing, Nothing)
                RellenaLV()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
        NuevaCarga()
    End Sub
    Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click
        Try
            If LV.SelectedItems.Count > 0 Then
                Dim k As Integer
                ' The Tag, not the row index, identifies the load in Cargas.
                k = CInt(LV.SelectedItems(0).Tag)
                Dim f As New FCarga
                f.z_Orden = LV.Items.Count + 1
                f.z_Seccion = z_Seccion
                ' Hands the existing load to the dialog; on OK nothing is added, and the list is
                ' only rebuilt.
                f.z_Carga = z_Seccion.Cargas(k)
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    RellenaLV()
                End If
            Else
                MsgBox("Seleccione la carga a editar")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click
        Try
            If LV.SelectedItems.Count > 0 Then
                Dim k As Integer
                k = CInt(LV.SelectedItems(0).Tag)

                If MsgBox("¿Está seguro de que desea borrar la carga seleccionada?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Increments tied to load k are removed before the load itself, so that no
                    ' increment is left pointing at a removed load.
                    z_Seccion.IncrementosCarga.BorrarCarga(k)
                    z_Seccion.Cargas.Remove(k)
                    RellenaLV()
                    ' Both lists are rebuilt because the deletion touches both collections.
                    RellenaLvInc()
                End If

            Else
                MsgBox("Seleccione la carga a borrar")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Subir_Click(sender As Object, e As EventArgs) Handles TSB_Subir.Click
        ' MOVIMIENTO HACIA ARRIBA => REDUCIR EL ORDEN
        Mover(True)
    End Sub

    ''' <summary>
    ''' Moves the selected load one place up or down by taking it out of Cargas and putting it back
    ''' at its new position. The increments are swapped to follow it, and the same row stays
    ''' selected after the refresh. It returns True whenever a row was selected, even if the load
    ''' was already at the top or bottom.
    ''' </summary>
    Private Function Mover(Subir As Boolean) As Boolean
        Try
            If LV.SelectedItems.Count > 0 Then
                Dim NumCarga, i As Integer
                ' NumCarga is the load's key, taken from the Tag, while i is its visual row, used
                ' for the bounds checks and for reselecting the row.
                NumCarga = CInt(LV.SelectedItems(0).Tag) : i = LV.SelectedItems(0).Index
                Dim Movido As Boolean = False
                If Subir Then
                    If i > 0 Then
                        '  El elemento a subir, i>0
                        Dim C As ClCarga
                        C = z_Seccion.Cargas.Item(NumCarga)
                        z_Seccion.Cargas.Remove(NumCarga)
                        ' For a load with Tag 3, the load is removed and re-added with 2 as the
                        ' third Add argument, and then increments 2 and 3 are swapped.
                        z_Seccion.Cargas.Add(C, Nothing, NumCarga - 1, Nothing)
                        z_Seccion.IncrementosCarga.Swap(NumCarga - 1, NumCarga)


                        i -= 1 : Movido = True
                    End If
                Else
                    ' MOVIMIENTO HACIA ABAJO => AUMENTAR EL ORDEN DE LA CARGA
                    '  El elemento a bajar, i<list.count
                    If i < LV.Items.Count - 1 Then
                        Dim C As ClCarga
                        C = z_Seccion.Cargas.Item(NumCarga)
                        z_Seccion.Cargas.Remove(NumCarga)
                        ' For Tag 3, the load is re-added with 3 as the fourth Add argument, and
                        ' then increments 3 and 4 are swapped.
                        z_Seccion.Cargas.Add(C, Nothing, Nothing, NumCarga)
                        z_Seccion.IncrementosCarga.Swap(NumCarga, NumCarga + 1)

                        i += 1 : Movido = True
                    End If
                End If

                RellenaLV()
                ' i has already been shifted by one after a move, so the selection follows the
                ' load to its new row.
                LV.Items(i).Selected = True
                LV.Focus()

                Return True
            Else
                MsgBox("Seleccione la carga a mover")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TSB_Bajar_Click(sender As Object, e As EventArgs) Handles TSB_Bajar.Click
        ' MOVIMIENTO HACIA ABAJO => AUMENTAR EL ORDEN DE LA CARGA
        Mover(False)
    End Sub

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        ' Copies the contents of the loads list through the shared ListView helper.
        MITEVEX.Form.Control.LV.Copiar(LV, True, False)
    End Sub
    Private Sub TSB_CopiarInc_Click(sender As Object, e As EventArgs) Handles TSB_CopiarInc.Click
        MITEVEX.Form.Control.LV.Copiar(LvInc, True, False)
    End Sub
    Private Sub TSB_RellenaLvInc_Click(sender As Object, e As EventArgs) Handles TSB_RellenaLvInc.Click
        RellenaLvInc()
    End Sub
    Private Sub TSB_BorrarInc_Click(sender As Object, e As EventArgs) Handles TSB_BorrarInc.Click
        Try
            If LvInc.SelectedItems.Count > 0 Then
                Dim i As Integer
                ' The Tag holds the increment's key in IncrementosCarga.
                i = CInt(LvInc.SelectedItems(0).Tag)
                If MsgBox("¿Está seguro de que desea borrar la línea seleccionada?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    z_Seccion.IncrementosCarga.Remove(i)
                    RellenaLvInc()
                End If


            Else
                MsgBox("Seleccione los incrementos de carga a borrar")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' The dialog receives the loads so that an increment can refer to them, and Nothing to mark
    ''' that a new increment is being created.
    ''' </summary>
    Private Sub TSB_NuevoInc_Click(sender As Object, e As EventArgs) Handles TSB_NuevoInc.Click
        Try
            Dim f As New FCargasIncrementos
            f.z_Cargas = z_Seccion.Cargas
            f.z_IncrementoCarga = Nothing
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The increment built by the dialog is added only when the dialog closes with OK.
                z_Seccion.IncrementosCarga.Add(f.z_IncrementoCarga, Nothing, Nothing, Nothing)
                RellenaLvInc()
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_EditarInc_Click(sender As Object, e As EventArgs) Handles TSB_EditarInc.Click
        Try
            If LvInc.SelectedItems.Count > 0 Then
                Dim i As Integer
                i = CInt(LvInc.SelectedItems(0).Tag)
                Dim f As New FCargasIncrementos
                f.z_Cargas = z_Seccion.Cargas
                ' Passes the stored increment itself; on OK the list is rebuilt without re-adding
                ' it.
                f.z_IncrementoCarga = z_Seccion.IncrementosCarga.Item(i)
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    RellenaLvInc()

                End If

            Else
                MsgBox("Seleccione los incrementos de carga a editar")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form; no change is undone, because every edit was already applied to z_Seccion.
    ''' </summary>
    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub
End Class
