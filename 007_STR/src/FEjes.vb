' Lists the axes in Estr.ColEjes in a ListView, lets the user create, edit or delete them, and can
' add a copy of a selected axis shifted by the distance typed in TDistancia. Row i of the list
' always stands for item i of the collection, because RellenaLV rebuilds every row in collection
' order after each change. Delete and generate both depend on that match. Estr must be assigned
' before the form loads.
Option Strict Off
Option Explicit On
Imports TallaVik
Imports SW.Util
Imports SW.Form
Partial Public Class FEjes
    ''' <summary>
    ''' Must be set by the caller before Load; if it is Nothing, reading ColEjes throws and the
    ''' error goes to MostrarError.
    ''' </summary>
    Public Estr As ClEstructura

    Private Sub FEjes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Columns are built before the rows, so each row's subitems line up with the nine
            ' headers.
            EncabezamientosLV()
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clears and refills the list from scratch, one row per axis: name, plane, range fields, then
    ''' the two end points (V1,W1) and (V2,W2).
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            LV.Items.Clear()
            Dim i As Integer
            For i = 0 To Estr.ColEjes.Count - 1
                Dim Eje As CEje = Estr.ColEjes.Item(i)
                Dim nItem As New ListViewItem(Eje.Nombre)
                nItem.SubItems.Add(Eje.Plano)
                nItem.SubItems.Add(Format(Eje.Desde, ""))
                nItem.SubItems.Add(Format(Eje.Hasta, ""))
                nItem.SubItems.Add(Format(Eje.Todo, ""))
                nItem.SubItems.Add(Format(Eje.V1, ""))
                nItem.SubItems.Add(Format(Eje.W1, ""))
                nItem.SubItems.Add(Format(Eje.V2, ""))
                nItem.SubItems.Add(Format(Eje.W2, ""))
                ' The tag keeps the collection position after a leading "F"; BGenerar_Click strips
                ' that letter to recover the index.
                nItem.Tag = "F" & i
                LV.Items.Add(nItem)
                Eje = Nothing
            Next i
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Sub BCerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub


    Private Sub BEditar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BEditar.Click
        Try
            If LV.SelectedItems.Count = 0 Then
                MsgBox("Seleccione línea")
                Exit Sub
            End If
            ' The row index is passed as the collection index, relying on the row order built by
            ' RellenaLV.
            Dim indice As Integer = LV.SelectedItems(0).Index
            Dim nFe As New FEje
            nFe.Indice0 = indice
            nFe.ColeccEjes = Estr.ColEjes
            nFe.ShowDialog()
            ' Refilled after the dialog closes so that changes made through ColeccEjes show in the
            ' list.
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBorrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BBorrar.Click
        Try
            Dim Respu As MsgBoxResult = MsgBox("¿Está seguro de que desea borrar los ejes seleccionados?", MsgBoxStyle.YesNo)
            If Respu = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim i As Integer
            ' Walks backwards so removing an item never shifts the positions of selected rows
            ' still to be visited.
            For i = LV.Items.Count - 1 To 0 Step -1
                If LV.Items(i).Selected = True Then
                    Estr.ColEjes.Remove(Estr.ColEjes.Item(i))
                End If
            Next i
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BNuevo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BNuevo.Click
        Try
            Dim nFe As New FEje
            ' Passing -1 instead of a row index marks the dialog as creating a new axis.
            nFe.Indice0 = -1
            nFe.ColeccEjes = Estr.ColEjes
            nFe.ShowDialog()
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Function EncabezamientosLV() As Boolean
        Try
            LV.Columns.Clear()
            LV.Columns.Add("", "Eje", 80)
            LV.Columns.Add("", "Plano", 70)
            LV.Columns.Add("Desde", 70, HorizontalAlignment.Right)
            LV.Columns.Add("Hasta", 70, System.Windows.Forms.HorizontalAlignment.Right)
            LV.Columns.Add("Todo", 60, HorizontalAlignment.Right)
            LV.Columns.Add("V1", 60, HorizontalAlignment.Right)
            LV.Columns.Add("W1", 60, System.Windows.Forms.HorizontalAlignment.Right)
            LV.Columns.Add("V2", 60, HorizontalAlignment.Right)
            LV.Columns.Add("W2", 60, System.Windows.Forms.HorizontalAlignment.Right)

            EncabezamientosLV = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BGenerar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BGenerar.Click
        Try
            If LV.SelectedItems.Count = 0 Then
                MsgBox("Selección una línea")
                Exit Sub
            End If
            Dim nItem As ListViewItem = LV.SelectedItems(0)
            Dim Despla As Double = TDistancia.Text.A_Double(False)
            ' A zero or unreadable distance ends the command without adding anything.
            If Despla = 0 Then Exit Sub
            Dim v As String = nItem.Tag.ToString
            v = v.Substring(1)
            Dim Indice As Integer = v.A_Integer(False)
            If Indice < 0 Then Exit Sub
            Dim Eje As CEje = Estr.ColEjes.Item(Indice)
            Dim nombre As String = Eje.Nombre

            ' Numeric names are incremented ("3" becomes "4"), and single characters take the next
            ' character code ("A" becomes "B"); longer names are copied unchanged.
            If IsNumeric(nombre) Then
                nombre = Format(nombre.A_Integer(False) + 1, "")
            Else
                If Len(nombre) = 1 Then
                    nombre = Chr(Asc(nombre) + 1)
                End If
            End If

            Dim NV1 As Double, NV2 As Double, NW1 As Double, NW2 As Double
            ' Lines that are constant in V or in W are shifted along that coordinate; any other
            ' line is offset across its own direction.
            If Eje.V1 = Eje.V2 Then
                NV1 = Eje.V1 + Despla
                NV2 = Eje.V2 + Despla
                NW1 = Eje.W1
                NW2 = Eje.W2
            ElseIf Eje.W1 = Eje.W2 Then
                NW1 = Eje.W1 + Despla
                NW2 = Eje.W2 + Despla
                NV1 = Eje.V1
                NV2 = Eje.V2
            Else
                If (Eje.V2 - Eje.V1) <> 0 Then
                    ' Example: Despla 2 on (0,0)-(4,4) gives Alfa = 45°, DV = -1.414 and DW =
                    ' 1.414, so the copy runs from (-1.414,1.414) to (2.586,5.414), 2 units away.
                    ' Because Atan returns angles between -90° and 90°, the sign of the slope
                    ' decides which side the copy falls on.
                    Dim Alfa As Double = Math.Atan((Eje.W2 - Eje.W1) / (Eje.V2 - Eje.V1))
                    Dim DV As Double = -Despla * Math.Sin(Alfa)
                    Dim DW As Double = Despla * Math.Cos(Alfa)
                    NV1 = Eje.V1 + DV
                    NV2 = Eje.V2 + DV
                    NW1 = Eje.W1 + DW
                    NW2 = Eje.W2 + DW
                End If
            End If
            Dim nPF As New CEje
            nPF.Nombre = nombre
            nPF.Plano = Eje.Plano
            nPF.Desde = Eje.Desde
            nPF.Hasta = Eje.Hasta
            nPF.Todo = Eje.Todo
            nPF.V1 = NV1
            nPF.V2 = NV2
            nPF.W1 = NW1
            nPF.W2 = NW2
            ' The new axis goes to the end of the collection, so after the refill the last row is
            ' the one selected, focused and scrolled into view.
            Estr.ColEjes.Add(nPF)
            RellenaLV()
            LV.Items(LV.Items.Count - 1).Selected = True
            LV.FocusedItem = LV.Items(LV.Items.Count - 1)
            LV.EnsureVisible(LV.Items.Count - 1)
            Eje = Nothing
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TDistancia_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TDistancia.KeyPress
        ' Every keypress in the distance box is first handed to KeyPress_CorrigeComa.
        KeyPress_CorrigeComa(eventArgs)
    End Sub
End Class
