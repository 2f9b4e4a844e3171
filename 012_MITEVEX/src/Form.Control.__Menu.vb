' Menu helpers: one climbs a ToolStripMenuItem's owner chain to find the form whose MenuStrip
' holds it, and the __PopUp overloads show a MenuItem, ContextMenu, ContextMenuStrip or
' ToolStripMenuItem as a pop-up at a point on a control. A MenuItem is cloned and its clone's
' children moved into a new ContextMenu. For a ToolStripMenuItem, the dropdown items are moved
' into a temporary ContextMenuStrip. When that strip starts closing, they are moved back into the
' source item, and the strip is disposed afterwards. Every __PopUp shows errors through
' Util.MostrarError and returns False.
Partial Class Form
    Partial Public Class Control

        Partial Public Class __Menu

            ''' <summary>
            ''' Climbs OwnerItem links until an item whose Owner is a MenuStrip is reached, then
            ''' returns that strip's form. Example: for File &gt; Export &gt; PDF, PDF's OwnerItem
            ''' is Export, Export's is File, and File's Owner is the MenuStrip. An item on a
            ''' ContextMenuStrip with no owner item yields Nothing.
            ''' </summary>
            Public Shared Function __dimeFormulario(item As ToolStripMenuItem) As System.Windows.Forms.Form
                Try
                    Dim MnuSuperior As ToolStripDropDownItem = Nothing
' Loop head reached again by GoTo; the first pass starts from the clicked item, later passes from
' the item found one level up.
SEGUIR:
                    If MnuSuperior Is Nothing Then
                        ' Cogemos menuSuperior desde opcion que hemos hecho click
                        If TypeOf item.OwnerItem Is ToolStripDropDownItem Then
                            MnuSuperior = item.OwnerItem
                        ElseIf TypeOf item.Owner Is MenuStrip Then
                            Return DirectCast(item.Owner, MenuStrip).FindForm
                        Else
                            Return Nothing
                        End If
                    Else
                        ' Cogemos menusuperior desde opcion menusuperiro
                        If TypeOf MnuSuperior.OwnerItem Is ToolStripDropDownItem Then
                            MnuSuperior = MnuSuperior.OwnerItem
                        ElseIf TypeOf MnuSuperior.Owner Is MenuStrip Then
                            Return DirectCast(MnuSuperior.Owner, MenuStrip).FindForm
                        Else
                            Return Nothing
                        End If
                    End If

                    GoTo SEGUIR

                Catch ex As Exception
                    Return Nothing
                End Try

            End Function

            Public Shared Function __PopUp(NombreControl As System.Windows.Forms.Control, NombreMenu As MenuItem, Optional X As Integer = -1, Optional Y As Integer = -1) As Boolean
                Try
                    Dim m As New ContextMenu
                    Dim n As Integer
                    ' Only when both are -1 is the control's own top-left corner used. A single -1
                    ' is passed on as a coordinate.
                    If X = -1 And Y = -1 Then
                        X = 0
                        Y = 0
                    End If
                    ' Working on a clone leaves NombreMenu's own items in place.
                    Dim Item As MenuItem = NombreMenu.CloneMenu
                    ' Adding an item to m takes it out of the clone, so index 0 is always the next
                    ' unmoved item. The loop ends once the clone is empty, and the 1001-pass limit
                    ' bounds it.
                    For n = 0 To 1000

                        If Item.MenuItems.Count > 0 Then
                            m.MenuItems.Add(Item.MenuItems(0))
                        Else
                            Exit For
                        End If
                    Next
                    m.Show(NombreControl, New Drawing.Point(X, Y))

                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try

            End Function


            Public Shared Function __PopUp(NombreControl As System.Windows.Forms.Control, NombreMenu As ContextMenu, Optional X As Integer = -1, Optional Y As Integer = -1) As Boolean
                Try

                    If X = -1 And Y = -1 Then
                        X = 0
                        Y = 0
                    End If

                    NombreMenu.Show(NombreControl, New Drawing.Point(X, Y))

                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try

            End Function


            Public Shared Function __PopUp(NombreControl As System.Windows.Forms.Control, NombreMenu As ContextMenuStrip, Optional X As Integer = -1, Optional Y As Integer = -1) As Boolean
                Try

                    If X = -1 And Y = -1 Then
                        X = 0
                        Y = 0
                    End If

                    NombreMenu.Show(NombreControl, New Drawing.Point(X, Y))

                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' The items are borrowed rather than copied, so while the pop-up is open NombreMenu's
            ''' dropdown is empty.
            ''' </summary>
            Public Shared Function __PopUp(NombreControl As System.Windows.Forms.Control, NombreMenu As ToolStripMenuItem, Optional X As Integer = -1, Optional Y As Integer = -1) As Boolean
                Try

                    If X = -1 And Y = -1 Then
                        X = 0
                        Y = 0
                    End If

                    Dim cms As New ContextMenuStrip
                    ' The Tag holds the source item so the closing handler knows where to return
                    ' the items.
                    cms.Tag = NombreMenu
                    AddHandler cms.Closing, AddressOf DevolverMenu_DropDownClosed
                    ' BeginInvoke posts Dispose to the message queue, so the strip is not disposed
                    ' while still raising Closed; by then Closing has returned the items, so they
                    ' are not disposed with it.
                    AddHandler cms.Closed, Sub() cms.BeginInvoke(New MethodInvoker(AddressOf cms.Dispose))

                    ' The items are taken out of NombreMenu before they go in (Mono's Add leaves
                    ' them in the old list too).
                    cms.Items.AddRange(Sacar(NombreMenu.DropDownItems))

                    cms.Show(NombreControl, New Drawing.Point(X, Y))

                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Runs on Closing, before the strip is gone, and moves every item back to the
            ''' ToolStripMenuItem kept in the Tag. If it runs again, Sacar gives an empty array and
            ''' nothing changes.
            ''' </summary>
            Private Shared Sub DevolverMenu_DropDownClosed(
            ByVal sender As Object,
            ByVal e As ToolStripDropDownClosingEventArgs)

                Try
                    Dim cms = DirectCast(sender, ContextMenuStrip)
                    Dim m = DirectCast(cms.Tag, ToolStripMenuItem)

                    m.DropDownItems.AddRange(Sacar(cms.Items))

                Catch ex As System.Exception
                    Util.MostrarError(ex, "")
                End Try
            End Sub

            ''' <summary>Empties the list and returns its items in the same order.</summary>
            Private Shared Function Sacar(lista As ToolStripItemCollection) As ToolStripItem()
                ' With Count 0 the bound is -1, giving an empty array, so the Clear and AddRange
                ' that follow do nothing.
                Dim elementos(lista.Count - 1) As ToolStripItem
                ' Copying before Clear keeps references to the items that Clear drops from the
                ' list.
                lista.CopyTo(elementos, 0)
                lista.Clear()
                Return elementos
            End Function

        End Class

    End Class
End Class
