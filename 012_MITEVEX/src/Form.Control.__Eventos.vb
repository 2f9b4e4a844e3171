' Walks a control tree and attaches a shared KeyDown handler to single-line TextBox, ComboBox and
' MaskedTextBox controls and to DevExpress text editors, so that Enter moves focus to the next
' control as Tab would. Containers, as judged by Form.Control.EsContenedor, are entered
' recursively, so one call on a form covers every nested editor. The handler marks Enter as
' handled and asks the focused form to select its next control. The class also holds a change flag
' and a colour field defaulting to red.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Partial Class Form

    Partial Public Class __Eventos

        Public ColorModificado As Color = Color.Red

        Private _HayCambios As Boolean = False
        Property HayCambios() As Boolean
            Get
                Return _HayCambios
            End Get
            Set(ByVal value As Boolean)
                _HayCambios = value
            End Set
        End Property

        ''' <summary>
        ''' Instance entry point that returns the shared version's result. The KeyDown_TabConEnter
        ''' name is overloaded: this one takes a Control and wires handlers, while the shared one
        ''' takes KeyEventArgs and does the focus move.
        ''' </summary>
        Public Function KeyDown_TabConEnter(ctr As System.Windows.Forms.Control) As Boolean
            Return KeyDown_TabConEnter_SH(ctr)
        End Function
        ''' <summary>
        ''' Genera Un Evento para que los controles accesibles con Tab realicen la funcion cambiar el Enter por El Tabulador
        ''' </summary>
        ''' <param name="ctr"></param>
        ''' <returns></returns>
        Public Shared Function KeyDown_TabConEnter_SH(ctr As System.Windows.Forms.Control) As Boolean
            ' Handlers are only ever added, never removed, so running this twice over the same
            ' tree attaches the handler twice to each editor.
            Try
                If Form.Control.EsContenedor(ctr) Then

                    ' Results of the recursive calls are ignored, so a container returns True even
                    ' when a child's wiring failed.
                    For Each c As System.Windows.Forms.Control In ctr.Controls
                        KeyDown_TabConEnter_SH(c)
                    Next
                    Return True

                ElseIf TypeOf ctr Is TextBox OrElse TypeOf ctr Is ComboBox OrElse TypeOf ctr Is MaskedTextBox Then
                    ' A multiline box is left without the handler so that Enter still inserts a
                    ' new line; it returns True, as if it had been wired.
                    If TypeOf ctr Is TextBox Then
                        If CType(ctr, TextBox).Multiline Then
                            Return True
                        End If
                    End If

                    If TypeOf ctr Is MaskedTextBox Then
                        If CType(ctr, MaskedTextBox).Multiline Then
                            Return True
                        End If
                    End If

                    AddHandler ctr.KeyDown, AddressOf Delegado_TabConEnter_KeyDown

                ElseIf TypeOf ctr Is DevExpress.XtraEditors.TextEdit Then
                    AddHandler ctr.KeyDown, AddressOf Delegado_TabConEnter_KeyDown

                ElseIf TypeOf ctr Is DevExpress.XtraEditors.ButtonEdit Then
                    AddHandler ctr.KeyDown, AddressOf Delegado_TabConEnter_KeyDown

                End If

                Return True

            Catch ex As Exception
                ' On an exception the result is False, but handlers attached before the failure
                ' stay in place.
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Shared so that AddressOf works from the shared wiring method; the sender is ignored and
        ''' overload resolution on KeyEventArgs picks the focus-moving KeyDown_TabConEnter.
        ''' </summary>
        Public Shared Sub Delegado_TabConEnter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            KeyDown_TabConEnter(e)

        End Sub

        Public Shared Sub KeyDown_TabConEnter(ByVal e As KeyEventArgs)
            ' Exceptions are swallowed so that a key press never surfaces an error; any other key
            ' passes through untouched.
            Try
                ' Enter is marked handled and, as Tab would, moves focus to the next control in
                ' tab order of the (innermost) form that holds the focus. SendKeys does nothing
                ' under Mono.
                If e.KeyCode = Keys.Enter Then
                    e.Handled = True
                    ' SelectNextControl arguments: move forward, only TabStop controls, descend
                    ' into nested containers, and wrap to the first control after the last.
                    Dim f = Application.OpenForms.Cast(Of System.Windows.Forms.Form).LastOrDefault(Function(x) x.ContainsFocus)
                    If f IsNot Nothing Then f.SelectNextControl(f.ActiveControl, True, True, True, True)
                End If
            Catch ex As Exception
            End Try
        End Sub

    End Class


End Class
