' A dialog that creates or edits one state type in the shared collection ColTipEst. The caller
' sets ColTipEst and, to edit an entry, CodigoTipo before showing the form. Load then fills the
' fields from that entry and locks the code box, while an empty CodigoTipo means a new entry is
' created. Accepting, by button or F3, validates the input, writes it into the collection and sets
' DialogResult to OK. The radio buttons pick the kind and show the Chi frame only for the variable
' kind.
Imports TallaVik

Public Class FTipoEstado
    Public ColTipEst As ColTiposEstado
    ''' <summary>
    ''' Empty means create mode. Otherwise it is the key of the entry being edited, which is read
    ''' straight from ColTipEst on load.
    ''' </summary>
    Public CodigoTipo As String


#Region "Eventos"

    Private Sub FTipoEstado_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' F3 runs the same accept logic as the Aceptar button.
                Case Keys.F3
                    PulsarAceptar()
                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FTipoEstado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If CodigoTipo <> "" Then
                TCodigo.Text = ColTipEst(CodigoTipo).Codigo
                TNombre.Text = ColTipEst(CodigoTipo).Nombre
                ' The radio button is found by name from the enum's integer value: a Tipo of 2
                ' builds "_OTipo_2" and checks that button inside FrDatos.
                CType(FrDatos.Controls("_OTipo_" & CInt(ColTipEst(CodigoTipo).Tipo)), RadioButton).Checked = True
                TChi0.Text = CStr(ColTipEst(CodigoTipo).Chi0)
                TChi1.Text = CStr(ColTipEst(CodigoTipo).Chi1)
                TChi2.Text = CStr(ColTipEst(CodigoTipo).Chi2)
                TCodigo.Enabled = False
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            Dim CodTip As String = TCodigo.Text
            ' Spaces become underscores, so "Tipo A" is stored and compared as "Tipo_A".
            CodTip = CodTip.Replace(" ", "_")
            Dim NomTip As String = TNombre.Text
            NomTip = NomTip.Replace(" ", "_")
            ' The blank check uses the text as typed, so a code or name of only spaces counts as empty.
            If TCodigo.Text.Trim() = "" Or TNombre.Text.Trim() = "" Then
                MsgBox("Debe indicar el código y nombre")
                Exit Function
            End If

            Dim correcto As Boolean = True
            Dim TipoTmp As ClTipoEstado.TiposEstado
            If _OTipo_0.Checked = True Then
                TipoTmp = ClTipoEstado.TiposEstado.Permanente
            ElseIf _OTipo_1.Checked = True Then
                TipoTmp = ClTipoEstado.TiposEstado.Pretensado
            ElseIf _OTipo_2.Checked = True Then
                TipoTmp = ClTipoEstado.TiposEstado.Variable
            ElseIf _OTipo_3.Checked = True Then
                TipoTmp = ClTipoEstado.TiposEstado.Accidental
            ElseIf _OTipo_4.Checked = True Then
                TipoTmp = ClTipoEstado.TiposEstado.Sismica
            Else
                correcto = False
            End If

            If correcto = True Then

                If CodigoTipo = "" Then
                    ' Create mode compares the underscored code against every existing Codigo and
                    ' stops before adding if one matches.
                    For Each item As ClTipoEstado In ColTipEst
                        If item.Codigo = CodTip Then
                            MsgBox("Ya existe un tipo con ese código")
                            Exit Function
                        End If
                    Next

                    ColTipEst.Add(CodTip, NomTip, TChi0.Text.A_Double(False), TChi1.Text.A_Double(False), TChi2.Text.A_Double(False), TipoTmp, CodTip)
                Else
                    ' Edit mode updates the existing entry in place. The code itself is never
                    ' changed, since its box is disabled on load.
                    ColTipEst(CodTip).Nombre = NomTip
                    ColTipEst(CodTip).Chi0 = TChi0.Text.A_Double(False)
                    ColTipEst(CodTip).Chi1 = TChi1.Text.A_Double(False)
                    ColTipEst(CodTip).Chi2 = TChi2.Text.A_Double(False)
                    ColTipEst(CodTip).Tipo = TipoTmp
                End If

                ' Setting DialogResult closes the modal form. Every failed check returns before
                ' this line, so the dialog stays open.
                DialogResult = Windows.Forms.DialogResult.OK

                Return True
            Else
                MsgBox("Debe indicar el tipo")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub _OTipo_0_CheckedChanged(sender As Object, e As EventArgs) Handles _OTipo_4.CheckedChanged, _OTipo_3.CheckedChanged, _OTipo_1.CheckedChanged, _OTipo_0.CheckedChanged
        ' Hiding the Chi frame does not clear it. Its values are still parsed and saved on accept
        ' for every kind.
        FrChi.Visible = False
    End Sub

    Private Sub _OTipo_2_CheckedChanged(sender As Object, e As EventArgs) Handles _OTipo_2.CheckedChanged
        FrChi.Visible = True
    End Sub

    Private Sub TCodigo_Enter(sender As Object, e As EventArgs) Handles TNombre.Enter, TCodigo.Enter, TChi0.Enter, TChi2.Enter, TChi1.Enter
        Try
            ' Selecting all on entry lets a typed value replace the old one.
            CType(sender, TextBox).SelectAll()
        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
