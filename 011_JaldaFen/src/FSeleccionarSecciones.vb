''' <summary>
''' A modal dialog for choosing sections from a tree, which can be narrowed by a family chosen from
''' a list. Before showing it, the caller sets z_ColSecciones and z_IncluirSubsecciones, and can
''' also set z_Familia. On load, the family list is filled, any matching family is preselected, and
''' the tree is filled for that family. Accepting builds z_Seleccion from the checked nodes and
''' closes with OK. Cancelling closes with Cancel.
''' </summary>
Public Class FSeleccionarSecciones
    Public z_ColSecciones As ColSecciones
    Public z_IncluirSubsecciones As Boolean
    Public z_Seleccion As String
    Public z_Familia As String = ""
    Private Sub FSeleccionarSecciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            z_ColSecciones.RellenaFamilias(ListFamilias)
            If z_Familia <> "" Then

                ' The match ignores case. Setting SelectedIndex also fires
                ' ListFamilias_SelectedIndexChanged, which fills the tree for that family before
                ' the call below fills it again.
                For i As Integer = 0 To ListFamilias.Items.Count - 1
                    If ListFamilias.Items(i).ToString.ToUpper = z_Familia.ToUpper Then
                        ListFamilias.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
            z_ColSecciones.RellenaSecciones(TV, z_IncluirSubsecciones, z_Familia)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        Try


            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click

        PulsarAceptar()
    End Sub


    ''' <summary>
    ''' Walks the tree depth-first, adding a checked node's Tag and then a "-" before each child's
    ''' result. Unchecked nodes add only separators. For example, a checked root tagged 1 with an
    ''' unchecked child and a checked child tagged 3 gives "1--3", which collapses to "1-3"; the top
    ''' level then returns "-1-3".
    ''' </summary>
    Private Function DimeSeleccion(Optional ByVal Padre As TreeNode = Nothing) As String
        Try
            DimeSeleccion = ""
            If Padre Is Nothing Then
                For i As Integer = 0 To TV.Nodes.Count - 1
                    DimeSeleccion &= "-" & DimeSeleccion(TV.Nodes(i))
                Next
            Else
                If Padre.Checked Then DimeSeleccion = Padre.Tag.ToString
                For i As Integer = 0 To Padre.Nodes.Count - 1
                    DimeSeleccion &= "-" & DimeSeleccion(Padre.Nodes(i))
                Next
            End If
            ' Loops because one Replace pass turns "---" into "--". A single leading or trailing
            ' dash can remain.
            While InStr(DimeSeleccion, "--") > 0
                DimeSeleccion = DimeSeleccion.Replace("--", "-")
            End While
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function
    Private Function PulsarAceptar() As Boolean
        Try

            ' Only this path stores a selection, so Cancel leaves z_Seleccion as the caller set
            ' it.
            z_Seleccion = DimeSeleccion()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub ListFamilias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListFamilias.SelectedIndexChanged
        Try

            ' With nothing selected this throws, and the Catch shows the error.
            z_Familia = ListFamilias.SelectedItem.ToString
            z_ColSecciones.RellenaSecciones(TV, z_IncluirSubsecciones, z_Familia)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
