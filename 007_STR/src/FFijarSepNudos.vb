' A form for managing named groups of tied nodes on the structure in Estr. The user can create,
' rename and delete groups, add node numbers by typing them or by taking the current node
' selection, remove the highlighted numbers, and turn a group back into a node selection. LGrupos
' lists the groups in the same order as Estr.ColGruposNudosAtados, so the list index from
' DimeIndiceActual is used directly as the group index. Every edit is followed by RellenaGrupos or
' RellenaNudosDeGrupo to keep both lists in step with the collections. Estr must be assigned
' before the form loads, because Load fills the group list from it.
Imports StrLib.SL
Imports StrLib.SL.ColSL
Imports TallaVik

Public Class FFijarSepNudos
    ''' <summary>
    ''' Structure supplied by the caller; every edit on this form goes straight into its
    ''' collections.
    ''' </summary>
    Public Estr As ClEstructura

    Private Sub BCerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BGrBorrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BGrBorrar.Click
        Try
            Dim Indice As Integer
            Indice = DimeIndiceActual()
            If Indice >= 0 Then
                If MsgBox("¿Desea borrar el grupo " + Estr.ColGruposNudosAtados.Item(Indice).Nombre + "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The group is looked up at the list position and removed by object, which
                    ' relies on the list and the collection sharing the same order.
                    Estr.ColGruposNudosAtados.Remove(Estr.ColGruposNudosAtados.Item(Indice))
                    RellenaGrupos()
                End If
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BGrEditar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BGrEditar.Click
        Try
            Dim Indice As Integer
            Dim Texto As String
            Indice = DimeIndiceActual()
            If Indice >= 0 Then
                ' The current list entry, the group name, is offered as the default; an empty or
                ' cancelled answer leaves the name unchanged.
                Texto = InputBox("Nombre del grupo:", , LGrupos.Items.Item(Indice).ToString)
                If Texto <> "" Then
                    Estr.ColGruposNudosAtados.Item(Indice).Nombre = Texto
                    RellenaGrupos()
                End If
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BGrNuevo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BGrNuevo.Click
        Try
            Dim Texto As String
            Dim Grupo As ClGrupoNudosAtados
            ' Cancelling the input box returns an empty string, so no group is created.
            Texto = InputBox("Nombre del grupo de nudos atados:")
            If Texto <> "" Then
                Texto = Texto.Replace(" ", "_")   'quito los espacios y los reemplazo por subrayados:
                Grupo = New ClGrupoNudosAtados
                Grupo.Nombre = Texto
                Estr.ColGruposNudosAtados.Add(Grupo)
                RellenaGrupos()
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Both lists are cleared, because the node list shown may belong to a group that is gone or no
    ''' longer selected; clearing LGrupos also drops its selection.
    ''' </summary>
    Private Function RellenaGrupos() As Boolean
        Try
            LGrupos.Items.Clear()
            LNudos.Items.Clear()
            Dim Grupo As ClGrupoNudosAtados
            For Each Grupo In Estr.ColGruposNudosAtados
                LGrupos.Items.Add(Grupo.Nombre)
            Next

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' An index outside the group collection, such as -1 when nothing is selected, leaves the node
    ''' list empty. Numbers are listed in collection order, so LNudos position i matches
    ''' ColNudosAtados item i + 1.
    ''' </summary>
    Private Function RellenaNudosDeGrupo(ByVal Grupo As Integer) As Boolean
        Try
            LNudos.Items.Clear()
            If Grupo >= 0 And Grupo <= Estr.ColGruposNudosAtados.Count - 1 Then
                Dim Nudo As CNudoAtado
                For Each Nudo In Estr.ColGruposNudosAtados.Item(Grupo).ColNudosAtados
                    LNudos.Items.Add(CStr(Nudo.Numero))
                Next
            End If

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns -1 when no group is selected, and every caller treats a negative value as no group.
    ''' </summary>
    Private Function DimeIndiceActual() As Integer
        Try
            Return LGrupos.SelectedIndex

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BNBorrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BNBorrar.Click
        Try
            Dim I As Integer
            Dim Indice As Integer
            Indice = DimeIndiceActual()
            If Indice >= 0 Then
                If MsgBox("¿Está seguro de que desea borrar los nudos seleccionados del grupo actual?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The loop runs backwards so that each removal cannot shift entries still to
                    ' be checked. The list is 0-based and the node collection 1-based, hence I +
                    ' 1. For example, with three entries and positions 0 and 2 highlighted, items
                    ' 3 and then 1 are removed.
                    For I = LNudos.Items.Count - 1 To 0 Step -1
                        If LNudos.GetSelected(I) Then
                            Estr.ColGruposNudosAtados.Item(Indice).ColNudosAtados.Remove(I + 1)
                        End If
                    Next
                End If
            Else
                MsgBox("Seleccione grupo")
            End If
            ' This also runs with -1 when no group is selected, which simply empties the node
            ' list.
            RellenaNudosDeGrupo(Indice)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BNNuevo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BNNuevo.Click
        Try
            Dim Indice As Integer
            Dim Texto As String
            Dim Nudo As Integer
            Indice = DimeIndiceActual()
            If Indice >= 0 Then
                Texto = InputBox("Número de nudo")
                If Texto <> "" Then
                    ' Values outside the valid node range are ignored silently by NuevoNudoEnGrupo
                    ' instead of being reported here.
                    Nudo = Texto.A_Integer(False)
                    NuevoNudoEnGrupo(Indice, Nudo)
                    RellenaNudosDeGrupo(Indice)
                End If
            Else
                MsgBox("Seleccione grupo")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A node is added only when its number lies in 1 to ColNudos.Count and is not already in the
    ''' group, which a linear scan checks. A bad group index, an out-of-range number or a duplicate
    ''' leaves the group unchanged.
    ''' </summary>
    Private Function NuevoNudoEnGrupo(ByVal Grupo As Integer, ByVal Nudo As Integer) As Boolean
        Try
            If Grupo >= 0 And Grupo <= Estr.ColGruposNudosAtados.Count - 1 Then
                If Nudo > 0 And Nudo <= Estr.ColNudos.Count Then
                    Dim I As Integer
                    Dim Encontrado As Boolean
                    For I = 1 To Estr.ColGruposNudosAtados.Item(Grupo).ColNudosAtados.Count
                        If Estr.ColGruposNudosAtados.Item(Grupo).ColNudosAtados.Item(I).Numero = Nudo Then
                            Encontrado = True
                            Exit For
                        End If
                    Next
                    If Encontrado = False Then
                        Estr.ColGruposNudosAtados.Item(Grupo).ColNudosAtados.Add(Nudo, "")
                    End If
                End If
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BNSeleccion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BNSeleccion.Click
        Try
            Dim I As Integer
            Dim Indice As Integer
            Indice = DimeIndiceActual()
            If Indice >= 0 Then
                ' A node's position in ColNudos is passed as its number, so number and 1-based
                ' position are taken to be the same.
                For I = 1 To Estr.ColNudos.Count
                    If Estr.ColNudos.Item(I).Selected Then
                        NuevoNudoEnGrupo(Indice, I)
                    End If
                Next
            Else
                MsgBox("Seleccione grupo")
            End If
            RellenaNudosDeGrupo(Indice)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BSeleccionar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BSeleccionar.Click
        Try
            Dim I As Integer
            Dim Indice As Integer
            Indice = DimeIndiceActual()
            If Indice >= 0 Then
                ' The user is asked about clearing only when a selection exists; answering No
                ' merges the group's nodes into the current selection.
                If Estr.ColNudos.Hay_seleccion Then
                    If MsgBox("¿Anulo antes la selección de nudos anterior?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Estr.ColNudos.AnularSeleccion()
                    End If
                End If

                Dim Nudo As CNudoAtado
                ' The loop runs backwards because entries whose number exceeds the current node
                ' count are deleted along the way. With 10 nodes and entries 5, 12 and 7, I = 3
                ' selects node 7, I = 2 removes 12, and I = 1 selects node 5.
                For I = Estr.ColGruposNudosAtados.Item(Indice).ColNudosAtados.Count To 1 Step -1
                    Nudo = Estr.ColGruposNudosAtados.Item(Indice).ColNudosAtados.Item(I)
                    If Nudo.Numero > Estr.ColNudos.Count Then
                        Estr.ColGruposNudosAtados.Item(Indice).ColNudosAtados.Remove(I)
                    Else
                        Estr.ColNudos.Item(Nudo.Numero).Selected = True
                        ' The flag is set along with the node so that later Hay_seleccion checks
                        ' see the new selection.
                        Estr.ColNudos.Hay_seleccion = True
                    End If
                    Nudo = Nothing
                Next
            Else
                MsgBox("No hay un grupo actual")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only the group list is filled at load, so the node list stays empty until a group is picked.
    ''' </summary>
    Private Sub FFijarSepNudos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            RellenaGrupos()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each selection change rebuilds the node list for the newly chosen group, or clears it when
    ''' the index is -1.
    ''' </summary>
    Private Sub LGrupos_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LGrupos.SelectedIndexChanged
        Try
            Dim Indice As Integer
            Indice = DimeIndiceActual()
            RellenaNudosDeGrupo(Indice)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
