' Two helpers keyed on the Tag text of a parent form's MDI children: one tells whether a child
' with a given tag is open and can activate it, the other finds the first free numbered tag for a
' prefix. Tags are compared through ToString, and children with no Tag are skipped.
Partial Class Form
    Public Class MDI
        ''' <summary>
        ''' Returns True at the first child whose tag matches, activating only that child. A null
        ''' parent, no match, or an error (after it is shown) gives False.
        ''' </summary>
        Public Shared Function EstaCargado(ByRef formPadre As System.Windows.Forms.Form, ByVal textoTag As String, Optional ByVal activar As Boolean = False) As Boolean
            Try

                If formPadre Is Nothing Then Return False

                For Each hijo As System.Windows.Forms.Form In formPadre.MdiChildren
                    If hijo.Tag Is Nothing = False Then
                        If hijo.Tag.ToString = textoTag Then
                            If activar Then
                                hijo.Activate()
                            End If

                            Return True
                        End If
                    End If
                Next

            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try

            Return False

        End Function


        Public Shared Function DimeNuevoTag(ByRef formPadre As System.Windows.Forms.Form, ByVal prefijoTag As String) As String
            Try
                If formPadre Is Nothing Then Return prefijoTag

                ' Tries suffixes 1 to 1000 in order. Example: prefix "Doc" with children tagged
                ' Doc_1 and Doc_3 returns "Doc_2". If all 1000 are taken, or the parent is null,
                ' the bare prefix comes back.
                For f = 1 To 1000
                    Dim Existe As Boolean = False
                    For Each hijo As System.Windows.Forms.Form In formPadre.MdiChildren
                        If hijo.Tag Is Nothing = False Then
                            If hijo.Tag.ToString = prefijoTag & "_" & f.ToString Then
                                Existe = True
                                Exit For
                            End If
                        End If
                    Next

                    If Existe = False Then Return prefijoTag & "_" & f

                Next

                Return prefijoTag
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return prefijoTag
            End Try
        End Function


    End Class
End Class
