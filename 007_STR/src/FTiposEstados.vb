''' <summary>
''' Lists a collection of state types in a list view, one row per type, showing its code, its name,
''' a label for its numeric kind and, for kind 2 only, its three Chi factors. The collection is set
''' from outside through ColTipE. Editing, adding, reading and saving all act on that same object,
''' and each of these actions rebuilds the list afterwards so the rows match the collection. Most
''' handlers catch exceptions and pass them to MostrarError.
''' </summary>
Public Class FTiposEstados
    ''' <summary>
    ''' The same reference is given to each FTipoEstado dialog opened here. If it is Nothing, the
    ''' list stays empty.
    ''' </summary>
    Public ColTipE As ColTiposEstado
    Private Sub FTiposEstados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            RellenaTipos()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbrir.Click, MeTipoEditar.Click
        Try
            If LV.SelectedItems.Count = 0 Then
                MsgBox("Seleccione el tipo a editar")
                Exit Sub
            End If
            ' The first column holds the type's code, so the selected row's text tells the dialog
            ' which entry to edit.
            Dim CodTipo As String = LV.SelectedItems(0).Text
            Dim F As New FTipoEstado()
            F.ColTipEst = ColTipE
            F.CodigoTipo = CodTipo
            F.ShowDialog()
            ' The list is rebuilt before disposing the dialog, so it shows any changes made to the
            ' shared collection.
            RellenaTipos()
            F.Dispose()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when ColTipE is set and the rows are built without error; otherwise it
    ''' falls through and returns False.
    ''' </summary>
    Private Function RellenaTipos() As Boolean
        Try
            LV.Items.Clear()
            If Not ColTipE Is Nothing Then
                For Each Tip As ClTipoEstado In ColTipE
                    Dim Item1 As New ListViewItem
                    Item1.Text = Tip.Codigo
                    Item1.SubItems.Add(Tip.Nombre)
                    Dim TipNo As Integer = Tip.Tipo
                    Dim Tipo1 As String = ""
                    ' Kinds outside 0–4 match no case and get an empty label; for example, kind 7
                    ' leaves Tipo1 as "".
                    Select Case TipNo
                        Case 0
                            Tipo1 = "Permanente"
                        Case 1
                            Tipo1 = "Pretensado"
                        Case 2
                            Tipo1 = "Variable"
                        Case 3
                            Tipo1 = "Accidental"
                        Case 4
                            Tipo1 = "Sismo"
                    End Select
                    Item1.SubItems.Add(Tipo1)
                    ' Rows that are not Variable still get three empty subitems, so every row has
                    ' the same column count.
                    If TipNo = 2 Then
                        Item1.SubItems.Add(Format(Tip.Chi0))
                        Item1.SubItems.Add(Format(Tip.Chi1))
                        Item1.SubItems.Add(Format(Tip.Chi2))
                    Else
                        Item1.SubItems.Add("")
                        Item1.SubItems.Add("")
                        Item1.SubItems.Add("")
                    End If
                    LV.Items.Add(Item1)
                Next
                Return True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub BNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo.Click, MeTipoNuevo.Click
        Try
            Dim F As New FTipoEstado()
            F.ColTipEst = ColTipE
            ' An empty code is passed here, whereas the edit path passes the selected row's code.
            F.CodigoTipo = ""
            F.ShowDialog()
            RellenaTipos()
            F.Dispose()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeArchivoGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MeArchivoGrabar.Click
        Try
            Dim Arc As String = MITEVEX.Util.FormGuardarArchivo("Nombre del archivo", "*.TE", "Tipos de estados|*.TE")
            ' An empty path from the dialog is treated as cancel.
            If Arc = "" Then Exit Sub
            ColTipE.GrabarArchivo(Arc, True, 0)
            RellenaTipos()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeEdicionCopiar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MeEdicionCopiar.Click
        ' This handler has no Try block, so any exception from the copy is not routed to
        ' MostrarError.
        MITEVEX.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    Private Sub MeArchivoLeer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MeArchivoLeer.Click
        Try
            Dim Arc As String
            Arc = MITEVEX.Util.FormAbrirArchivo("Nombre del archivo", "*.TE", "Tipos de estados|*.TE", False)
            If Arc = "" Then Exit Sub
            ' The file is read through the existing collection object, and the list is then
            ' rebuilt from it.
            ColTipE.LeerArchivo(Arc)
            RellenaTipos()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub
End Class
