''' <summary>
''' A form that lists link groups and lets the user add, rename, delete and reorder them, or copy
''' the list. RellenaLista is the central step. It first renumbers the groups table's Orden column
''' to 1..n in the current sort order, then fills LV from the same ordering. As a result, an item's
''' position in LV always equals its Orden value. Subir and Bajar depend on this, computing Orden
''' values from the selected item's index and calling RellenaLista again afterwards. Table names are
''' read from z_Links on each access, so z_Links must be assigned before the form loads.
''' </summary>
Friend Class FLinksGrupos
    ''' <summary>
    ''' Supplies the database connection and both table names; Tabla and TablaDetalle read it every
    ''' time they are used.
    ''' </summary>
    Public z_Links As __Links
    Private ReadOnly Property Tabla() As String
        Get
            Return z_Links.TablaLinksGruposIncluyendoBBDD
        End Get
    End Property
    ''' <summary>
    ''' Links table whose Grupo column points at a group name; it is only touched when a group is
    ''' deleted.
    ''' </summary>
    Private ReadOnly Property TablaDetalle() As String
        Get
            Return z_Links.TablaLinksDetalleIncluyendoBBDD
        End Get
    End Property
    Private Sub FLinksGrupos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            ' F5 reloads the list; unlike the other handlers, an exception here is ignored without
            ' showing a message.
            Select Case e.KeyCode
                Case Keys.F5
                    RellenaLista()
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FLinksGrupos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            RellenaLista()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function RellenaLista() As Boolean
        Try
            Dim sql, c1 As String
            Dim dt As DataTable
            Dim dr As DataRow
            Dim n As Integer
            Dim norden As Integer
            ' Ties in Orden are broken by group name, so the resulting sequence is deterministic.
            sql = "SELECT Grupo,Orden FROM " & Tabla & " ORDER BY Orden,Grupo"
            dt = z_Links.Db.DataTable(sql, Nothing, "Table")
            n = 0
            ' Renumbers rows by their position in the sorted result. Example: groups A, B, C
            ' holding Orden 1, 3, 3 keep A at 1, and then B is set to 2 and C to 3. A row with no
            ' usable Orden is renumbered the same way.
            For Each dr In dt.Rows
                n += 1
                c1 = dr(0).ToString
                norden = A_Integer_O(dr(1))
                If norden <> n Then
                    'Corregimos el orden
                    sql = "UPDATE " & Tabla & " SET Orden=" & n.ToString & " WHERE Grupo=" & c1.SQL_EntreComillas()
                    z_Links.Db.EjecutarSql(sql, False)
                End If
            Next
            ' Reads the groups again after the corrections, so LV item index i corresponds to
            ' Orden i+1.
            sql = "SELECT Grupo FROM " & Tabla & " ORDER BY Orden,Grupo"
            z_Links.Db.LV_Rellenar(LV, sql, Nothing, Nothing, False, 0, False, False)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    Private Sub TSB_Lista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Lista.Click
        RellenaLista()
    End Sub

    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Copiar.Click
        MITEVEX.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    Private Sub TSB_Nuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Nuevo.Click
        Try
            Dim grupo, sql As String
            grupo = ""
            If Util.StrInputBox("Nombre del grupo", grupo, False, False, "", False, False, False, False) Then
                grupo = grupo.Trim
                If grupo <> "" Then
                    ' Orden 999 sorts the new group last; the next RellenaLista renumbers it. With
                    ' four existing groups, it becomes 5.
                    sql = "INSERT INTO " & Tabla & " (Grupo,Orden) VALUES (" & grupo.SQL_EntreComillas() & ",999)"
                    ' The list is refreshed only when the insert reports affected rows.
                    If z_Links.Db.EjecutarSql(sql, False) <> 0 Then
                        RellenaLista()
                    End If
                Else
                    MsgBox("Grupo incorrecto")
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Editar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Editar.Click
        Try
            Dim grupo As String
            grupo = Form.Control.LV.SeleccionId(LV, True)
            ' An empty selection id skips the edit. GrupoEditar asks for the new name and moves the
            ' group's links to it.
            If grupo <> "" Then
                ' The list is refreshed only when GrupoEditar reports success.
                If z_Links.GrupoEditar(grupo) Then
                    RellenaLista()
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Borrar.Click
        Try
            Dim c1, sql As String
            c1 = Form.Control.LV.SeleccionId(LV, True)
            If c1 <> "" Then
                If MsgBox("¿Está seguro de que desea borrar el grupo " & c1 & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Links are detached before the group row is deleted, so they survive with no
                    ' group instead of still pointing at a removed name.
                    sql = "UPDATE " & TablaDetalle & " SET Grupo=NULL WHERE Grupo=" & c1.SQL_EntreComillas()
                    z_Links.Db.EjecutarSql(sql, False)
                    sql = "DELETE FROM " & Tabla & " WHERE Grupo=" & c1.SQL_EntreComillas()
                    ' The gap that deleting a group leaves in Orden is closed by the renumbering
                    ' in RellenaLista.
                    If z_Links.Db.EjecutarSql(sql, False) <> 0 Then
                        RellenaLista()
                    End If
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Function Subir() As Boolean
        Try
            Dim fila, n As Integer
            Dim sql As String
            If (LV.SelectedItems.Count > 0) Then
                ' A 1-based position, which after RellenaLista equals the selected group's Orden.
                fila = LV.SelectedItems(0).Index + 1
                If fila > 1 Then
                    ' Swaps two Orden values through the temporary value -99, so the rows are
                    ' never confused mid-swap. Example, fila=3: row 3 becomes -99, row 2 becomes
                    ' 3, and -99 becomes 2.
                    sql = "UPDATE " & Tabla & " SET Orden=-99 WHERE ORDEN=" & fila.ToString
                    n = z_Links.Db.EjecutarSql(sql, False)
                    sql = "UPDATE " & Tabla & " SET Orden=" & fila.ToString & " WHERE ORDEN=" & (fila - 1).ToString
                    n = z_Links.Db.EjecutarSql(sql, False)
                    sql = "UPDATE " & Tabla & " SET Orden=" & (fila - 1).ToString & " WHERE ORDEN=-99"
                    n = z_Links.Db.EjecutarSql(sql, False)
                    RellenaLista()
                    ' Index fila-2 is the moved group's new 0-based position; for fila=3 that is
                    ' index 1.
                    LV.Items(fila - 2).Selected = True
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function Bajar() As Boolean
        Try
            Dim fila As Integer
            Dim sql As String
            If (LV.SelectedItems.Count > 0) Then
                fila = LV.SelectedItems(0).Index + 1
                ' The last item cannot move down, because no row holds Orden fila+1.
                If fila < LV.Items.Count Then
                    ' Mirror of the swap in Subir. Example, fila=2: row 2 becomes -99, row 3
                    ' becomes 2, and -99 becomes 3.
                    sql = "UPDATE " & Tabla & " SET Orden=-99 WHERE ORDEN=" & fila.ToString
                    z_Links.Db.EjecutarSql(sql, False)
                    sql = "UPDATE " & Tabla & " SET Orden=" & fila.ToString & " WHERE ORDEN=" & (fila + 1).ToString
                    z_Links.Db.EjecutarSql(sql, False)
                    sql = "UPDATE " & Tabla & " SET Orden=" & (fila + 1).ToString & " WHERE ORDEN=-99"
                    z_Links.Db.EjecutarSql(sql, False)
                    RellenaLista()
                    ' Index fila is the moved group's new 0-based position, one below its old
                    ' index.
                    LV.Items(fila).Selected = True
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub TSB_Subir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Subir.Click
        Subir()
    End Sub

    Private Sub TSB_Bajar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Bajar.Click
        Bajar()
    End Sub
End Class
