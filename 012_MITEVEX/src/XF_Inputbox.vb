' A modal input dialog. The caller sets the public fields before showing it; Respuesta goes in as
' the initial text and comes back as the answer. Load copies those fields into the controls and
' lays out the form. Accepting by button, by F3, or by Enter on a single-line box all go through
' PulsarAceptar, which validates and only on success writes Respuesta and sets DialogResult OK.
' The on-screen keypad edits the text through AgregarTexto and BBorrar, and in date mode
' BRespuesta opens a calendar instead.
Imports TelreVia
Imports TallaVik
Imports DevExpress.XtraEditors

Public Class XF_Inputbox

    ''' <summary>
    ''' Load reads the public fields, so they must be assigned before the form is shown or they will
    ''' not take effect.
    ''' </summary>
    Private Sub XF_Inputbox_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            TRespuesta.Text = Respuesta
            If Titulo <> "" Then Text = Titulo
            LPregunta.Text = Pregunta
            Respuesta = "" 'Preparado para si se cancela se no de null


            ' The system decimal separator is cached here for the '.' key remap in KeyPress and
            ' for the BPunto keypad button.
            _SepDecimal = Extensiones.SYS_SeparadorDecimal


            ' In date mode BRespuesta has no image and acts as a calendar button. Otherwise its
            ' text becomes "X", which BRespuesta_Click checks to treat it as a clear button.
            If EsFecha Then
                Form.__Eventos.ColocarEventosSeleccionarF12(Me.TRespuesta)

                BRespuesta.Image = Nothing

                Form.Control.Text.EventoUsarFlechaParaFecha(TRespuesta)
            Else
                BRespuesta.Text = "X"
            End If

            PanelNumerico.Visible = VerBotones

            ' With the keypad hidden, its space is reclaimed. Multiline grows the answer panel by
            ' the keypad height and doubles the width; single-line shrinks the form, e.g. keypad
            ' 150 and form 350 gives a form 200 high.
            If VerBotones = False Then


                If EsFecha Then
                    BRespuesta.Image = Nothing
                Else
                    BRespuesta.Image = My.Resources.Delete_16x16
                End If


                If Multilinea Then
                    TRespuesta.Multiline = True
                    TRespuesta.ScrollBars = ScrollBars.Both
                    PanelRespuesta.Height = PanelRespuesta.Height + PanelNumerico.Height
                    Me.Width = Me.Width * 2


                Else
                    Me.Height = Me.Height - PanelNumerico.Height
                End If

                BAceptar.Font = LAviso.Font
                BCancelar.Font = LAviso.Font
                LPregunta.Font = LAviso.Font
                TRespuesta.Font = LAviso.Font
                BRespuesta.Font = LAviso.Font
                ' A 40-pixel button becomes 28. Cancel copies the new height rather than scaling
                ' its own.
                BAceptar.Height = BAceptar.Height * 0.7
                BCancelar.Height = BAceptar.Height
                BAceptar.Top = BAceptar.Top + 10
                BCancelar.Top = BCancelar.Top + 10

                BAceptar.Image = My.Resources.Ok_16x16
                BCancelar.Image = My.Resources.Cancel_16x16
            End If


        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub
    Public Respuesta As String
    Public Titulo As String
    Public Pregunta As String
    Public EsNumerico As Boolean
    Public EsFecha As Boolean
    Public Multilinea As Boolean
    Public SePuedeAceptarEnBlanco As Boolean
    Public VerBotones As Boolean
    Private _SepDecimal As String

    Private Sub XF_Inputbox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode

                ' F3 accepts exactly as the Aceptar button does, including running validation.
                Case Keys.F3
                    PulsarAceptar()


            End Select

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Checks run in order: blank, then numeric, then date. Each failure writes its message to
    ''' LAviso and returns False, so the dialog stays open.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            If TRespuesta.Text = "" And SePuedeAceptarEnBlanco = False Then
                LAviso.Text = "Debe introducir algún valor"
                Return False
            End If

            ' The literal "NULL" passes as is. Other text that IsNumeric rejects goes through
            ' A_Double; a nonzero result replaces the text, while zero is refused, so input that
            ' only converts to 0 fails.
            If EsNumerico And TRespuesta.Text <> "" Then
                If IsNumeric(TRespuesta.Text) Or TRespuesta.Text = "NULL" Then


                Else
                    Dim dbl As Double
                    dbl = TRespuesta.Text.A_Double(False)
                    If dbl <> 0 Then
                        TRespuesta.Text = Format(dbl, "")
                    Else
                        LAviso.Text = "La respuesta debe ser un número válido""                    "
                        Return False
                    End If


                End If
            End If

            If EsFecha And TRespuesta.Text <> "" Then
                If IsDate(TRespuesta.Text) Or TRespuesta.Text = "NULL" Then

                Else
                    LAviso.Text = "La respuesta debe ser una fecha válida"
                    Return False
                End If

            End If

            ' Respuesta is written only here, after every check has passed.
            Respuesta = TRespuesta.Text
            DialogResult = Windows.Forms.DialogResult.OK


            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function


    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub


    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        PulsarCancelar()
    End Sub
    ''' <summary>
    ''' Respuesta keeps the empty value Load gave it, so callers see "" on cancel.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BRespuesta_Click(sender As Object, e As EventArgs) Handles BRespuesta.Click

        Try

            If EsFecha Then


                Util.MostrarCalendario(TRespuesta, "")

                TRespuesta.Focus()
                TRespuesta.SelectAll()

            ElseIf BRespuesta.Text = "X" Then
                TRespuesta.Text = ""
                TRespuesta.Focus()
            End If

        Catch ex As Exception
        End Try


    End Sub

    Private Sub TRespuesta_KeyDown(sender As Object, e As KeyEventArgs) Handles TRespuesta.KeyDown
        Try

            ' Enter accepts only on a single-line box, which leaves Enter free to insert newlines
            ' in multiline mode.
            If e.KeyCode = Keys.Enter And TRespuesta.Multiline = False Then
                PulsarAceptar()
            End If


        Catch ex As Exception
        End Try

    End Sub

    Private Sub TRespuesta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TRespuesta.KeyPress
        Try


            ' When the separator is not '.', the dot key is swallowed and the separator is typed
            ' instead. For example, with a comma separator, typing "1.5" yields "1,5".
            If EsNumerico Then
                If _SepDecimal <> "." Then
                    If e.KeyChar = "." Then
                        e.Handled = True
                        SendKeys.Send(_SepDecimal)


                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub


    Private Sub TRespuesta_TextChanged(sender As Object, e As EventArgs)
        LAviso.Text = ""
    End Sub

    Private Sub BPunto_Click(sender As Object, e As EventArgs) Handles BPunto.Click
        Try


            AgregarTexto(_SepDecimal)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The new text is always appended at the end, whatever the caret position. A lone "0" is
    ''' dropped first, so pressing 0 then 7 gives "7".
    ''' </summary>
    Private Function AgregarTexto(texto As String) As Boolean
        If TRespuesta.Text = "0" Then TRespuesta.Text = ""

        ' Any selected text is cut out before appending, so a keypad press overwrites the
        ' selection.
        If TRespuesta.SelectedText <> "" Then
            'Si hay texto seleccionado se borra
            TRespuesta.Text = TRespuesta.Text.Substring(0, TRespuesta.SelectionStart) & TRespuesta.Text.Substring(TRespuesta.SelectionStart + TRespuesta.SelectionLength)

        End If

        TRespuesta.Text &= texto
        TRespuesta.Focus()
        ' Selecting all and then sending {RIGHT} leaves the caret at the end with nothing
        ' selected.
        TRespuesta.SelectAll()
        SendKeys.Send("{RIGHT}")

        Return True
    End Function
    ''' <summary>
    ''' Each digit button appends its own caption, so the captions must be the digits.
    ''' </summary>
    Private Sub b_Click(sender As Object, e As EventArgs) Handles BNum0.Click, BNum9.Click, BNum8.Click, BNum7.Click, BNum6.Click, BNum5.Click, BNum4.Click, BNum3.Click, BNum2.Click, BNum1.Click

        Try
            Dim btn As SimpleButton
            btn = sender

            AgregarTexto(btn.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBorrar_Click(sender As Object, e As EventArgs) Handles BBorrar.Click
        Try

            ' Removes the last character regardless of the caret position. It does nothing on
            ' empty text.
            If TRespuesta.Text <> "" Then
                TRespuesta.Text = TRespuesta.Text.Substring(0, TRespuesta.Text.Length - 1)
            End If
            TRespuesta.Focus()
            SendKeys.Send("{RIGHT}")

        Catch ex As Exception
        End Try
    End Sub
End Class
