' A dialog that asks for an element type and, when the beta frame is shown, optional beta factors
' in y and z. The caller reads the public fields TipoElem, Betay and Betaz after the form closes.
' Load resets them, so an empty TipoElem means the dialog was cancelled or never validated. Accept
' maps the checked option to a type code, checks the enabled betas, and only then closes.
Imports TallaVik

Public Class FTipoElemento

    Public TipoElem As String     ' Resultado de la forma
    Public Betay As Double
    Public Betaz As Double

    Private Sub FTipoElemento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            TipoElem = ""
            Betay = 0
            Betaz = 0
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Try
            ' Tipo de elemento
            If _OTipo_0.Checked Then
                TipoElem = "-"
            ElseIf _OTipo_1.Checked Then
                TipoElem = "V"
            ElseIf _OTipo_2.Checked Then
                TipoElem = "P"
            ElseIf _OTipo_3.Checked Then
                TipoElem = "MV"
            ElseIf _OTipo_4.Checked Then
                TipoElem = "MH"
            ElseIf _OTipo_5.Checked Then
                TipoElem = "L"
            ElseIf _OTipo_6.Checked Then
                TipoElem = "F"
            ElseIf _OTipo_7.Checked Then
                TipoElem = "VO"
            Else
                ' No option checked: the form stays open and TipoElem keeps its empty value.
                Exit Sub
            End If

            ' Reset first so that a beta whose box is unchecked, or whose frame is hidden, reaches
            ' the caller as 0.
            Betay = 0
            Betaz = 0
            If FrBeta.Visible Then
                If _ChBeta_0.Checked Then
                    Betay = _TBeta_0.Text.A_Double(False)
                    ' A checked beta that converts to 0 is rejected, and TipoElem is cleared so
                    ' that cancelling after this error still reports no selection.
                    If Betay = 0 Then
                        TipoElem = ""
                        MsgBox("Beta y incorrecto")
                        Exit Sub
                    End If
                End If
                If _ChBeta_1.Checked Then
                    Betaz = _TBeta_1.Text.A_Double(False)
                    If Betaz = 0 Then
                        TipoElem = ""
                        MsgBox("Beta z incorrecto")
                        Exit Sub
                    End If
                End If
            End If

            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        ' Closes without touching the fields, so they keep whatever Load or a failed Accept left
        ' in them.
        Me.Close()
    End Sub

    Private Sub _ChBeta_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChBeta_0.CheckedChanged
        _TBeta_0.Visible = _ChBeta_0.Checked
    End Sub
    Private Sub _ChBeta_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChBeta_1.CheckedChanged
        _TBeta_1.Visible = _ChBeta_1.Checked
    End Sub
    Private Sub _OTipo_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _OTipo_2.CheckedChanged
        ' The beta frame follows the option that yields "P", so betas are only read for that type.
        FrBeta.Visible = _OTipo_2.Checked
    End Sub

    Private Sub _TBeta_0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TBeta_0.Enter
        _TBeta_0.SelectAll()
    End Sub
    Private Sub _TBeta_1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TBeta_1.Enter
        _TBeta_1.SelectAll()
    End Sub

    ''' <summary>
    ''' One handler serves both beta boxes.
    ''' </summary>
    Private Sub _TBeta_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _TBeta_0.KeyPress, _TBeta_1.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
End Class
