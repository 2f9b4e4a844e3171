' Provides a dialog for editing a hypothesis's name and situation type. The caller sets z_Nombre
' and z_Tipo before showing it, and Load copies them into the controls. Accept writes the edited
' values back and closes with OK. Cancel closes with Cancel and leaves both fields unchanged. F3
' and Escape act as shortcuts for the two toolbar buttons.
Imports BelreMex.EHE08
Imports SW.Util

Public Class FZapataHipotesis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields carry the input before the dialog is shown and, after OK, the edited values.
    ''' </summary>
    Public z_Nombre As String
    Public z_Tipo As TiposSituacion

    Private Sub FZapataHipotesis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            ' Errors from the shortcut keys are ignored here, since both handlers already report
            ' their own errors.
            With e
                Select Case .KeyCode
                    Case Keys.F3
                        PulsarAceptar()
                    Case Keys.Escape
                        PulsarCancelar()
                End Select
            End With
        Catch ex As Exception

        End Try

    End Sub


    Private Function PulsarAceptar() As Boolean
        Try

            z_Nombre = TNombre.Text
            ' The combo index is cast directly to the enum, so the combo's item order must match
            ' the enum's values. With no selection, the index is -1.
            z_Tipo = CType(CoSituacion.SelectedIndex, TiposSituacion)

            ' Setting DialogResult before Close lets a ShowDialog caller tell acceptance apart
            ' from cancellation.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()

            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    Private Sub FZapataHipotesis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' The combo must be filled before SelectedIndex is set, or selecting the stored type
            ' would fail for lack of items.
            RellenaComboTiposSituacion(CoSituacion)

            TNombre.Text = z_Nombre

            CoSituacion.SelectedIndex = CInt(z_Tipo)

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Function PulsarCancelar() As Boolean
        Try

            ' On cancel, z_Nombre and z_Tipo are not touched, so the caller still holds its
            ' original values.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Me.Close()

            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub
End Class
