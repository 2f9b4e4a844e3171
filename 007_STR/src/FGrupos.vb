''' <summary>
''' Lets the user act on groups of nodes and bars in Estr, according to Accion: select or deselect a
''' group's members, create a group from the current selection, or delete a group. The caller must
''' set Accion and Estr before the form loads. On load, the form shows either a combo of group names
''' or a text box for a new name. BCerrar applies the action and closes the form.
''' </summary>
Public Class FGrupos
  ''' <summary>
  ''' 1 selects a group's members, 2 creates a group, 3 deletes one, and 4 deselects members.
  ''' </summary>
  Public Accion As Integer
  Public Estr As ClEstructura
  Private Sub FGrupos_Load(sender As Object, e As EventArgs) Handles Me.Load
    Try
      Select Case Accion
        Case 1, 3, 4
          Rellena_Grupos()
          CGrupo.Visible = True
          TGrupo.Visible = False
        Case 2
          CGrupo.Visible = False
          TGrupo.Visible = True
      End Select
    Catch ex As Exception
      MITEVEX.Util.MostrarError(ex, "")
    End Try
  End Sub
  Private Sub Rellena_Grupos()
    Try
      Cursor.Current = Cursors.WaitCursor
      ' Names are added in collection order, so combo index k maps to the 1-based group k+1.
      For i = 1 To Estr.ColGrupos.Count
        CGrupo.Items.Add(Estr.ColGrupos(i).Nombre)
      Next
      Cursor.Current = Cursors.Default
    Catch ex As Exception
      MITEVEX.Util.MostrarError(ex, "")
    End Try
  End Sub
  Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
    Try
      Cursor.Current = Cursors.WaitCursor
      Dim i, iq As Integer
      Dim gr As String
      Dim n, b As Boolean
      Select Case Accion
          Case 1, 4
          ' With no selection, SelectedIndex is -1, giving i = 0, so nothing changes.
          i = CGrupo.SelectedIndex + 1
          If i > 0 Then
            For iq = 1 To Estr.ColGrupos(i).ColElemGrupo.Count
              With Estr.ColGrupos(i).ColElemGrupo(iq)
                Select Case .Tipo
                    Case 1 'Nudo
                      Select Case Accion
                        Case 1 'Activar
                        Estr.ColNudos(.Numero).Selected = True
                        n = True
                      Case 4  'desactivar
                        Estr.ColNudos(.Numero).Selected = False
                      End Select
                    Case 2 'barra
                      Select Case Accion
                        Case 1 'Activar
                        Estr.ColBarras(.Numero).Selected = True
                        b = True
                      Case 4  'desactivar
                        Estr.ColBarras(.Numero).Selected = False
                      End Select
                End Select
              End With
            Next
            ' The flags are only set when members are activated, and deactivation leaves them as
            ' they were.
            If n Then Estr.ColNudos.Hay_seleccion = True
            If b Then Estr.ColBarras.Hay_seleccion = True
          End If
        Case 2
          gr = TGrupo.Text
          ' With an empty name, no group is created, but the form still closes.
          If gr <> "" Then
            ' The new group is the last one, so Count addresses it. Each element is stored as type
            ' 1 for a node or 2 for a bar, with its index.
            Estr.ColGrupos.Add(gr, 0, "")
            For i = 1 To Estr.ColNudos.Count
              If Estr.ColNudos(i).Selected Then
                Estr.ColGrupos(Estr.ColGrupos.Count).ColElemGrupo.Add(1, i, "")
              End If
            Next
            For i = 1 To Estr.ColBarras.Count
              If Estr.ColBarras(i).Selected Then
                Estr.ColGrupos(Estr.ColGrupos.Count).ColElemGrupo.Add(2, i, "")
              End If
            Next
          End If
        Case 3
          i = CGrupo.SelectedIndex + 1
          If i > 0 Then
            Estr.ColGrupos.Remove(i)
          End If
      End Select
      Me.Close()
      Cursor.Current = Cursors.Default
    Catch ex As Exception
      MITEVEX.Util.MostrarError(ex, "")
    End Try
  End Sub
End Class
