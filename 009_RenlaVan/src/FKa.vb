' Computes the earth pressure coefficient Ka from the soil friction angle (t_fi) and the backfill
' slope (t_beta), both in degrees. Calcula_Ka runs on load and on every change of either angle,
' and writes the value to the public field Ka and, formatted, to p_ka. Closing is refused while
' p_ka is empty.
Option Strict Off
Option Explicit On

Imports TallaVik

Public Class FKa

    ''' <summary>
    ''' Overwritten on every recalculation, including with NaN when the angles give no real result.
    ''' </summary>
    Public Ka As Double

#Region " Procedimientos "

    Private Sub Calcula_Ka()
        Try

            '    A=seno(alfa+90)
            '    B=1+raiz((seno(alfa)*seno(alfa-beta))/seno(90+beta))
            '    C=B^2

            Dim radAlfa As Double = t_fi.Text.A_Double * Math.PI / 180
            ' Degrees to radians, as Math.Sin expects.
            Dim radBeta As Double = t_beta.Text.A_Double * Math.PI / 180

            Dim B As Double
            ' Worked example, fi = 30, beta = 0: B = 0.5 × 0.5 / 1 = 0.25, so Sqrt(B) = 0.5.
            B = Math.Sin(radAlfa) * Math.Sin(radAlfa - radBeta) / Math.Sin((Math.PI / 2) + radBeta)
            ' Sin(alfa + 90°) is cos(alfa); continuing the example, 0.8660 / 1.5 = 0.5774, and
            ' squaring gives Ka = 0.3333.
            Ka = Math.Sin(radAlfa + (Math.PI / 2)) / (1 + Math.Sqrt(B))
            Ka = Ka ^ 2
            ' Beta greater than fi makes B negative, so Sqrt returns NaN; the display is blanked
            ' instead of showing it.
            If Double.IsNaN(Ka) Then
                p_ka.Text = ""
            Else
                p_ka.Text = Format(Ka, "0.0000")
            End If

        Catch ex As Exception
            p_ka.Text = ""
            MsgBox(ex.ToString)
        End Try

    End Sub

#End Region

#Region " Eventos "

    Private Sub f_ka_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Calcula_Ka()
    End Sub

    Private Sub t_beta_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_beta.Enter
        ' Focus shows a hint for the field and selects its text so typing replaces the old value.
        p_info.Text = "Angulo de tierras con horizontal"
        t_beta.SelectAll()
    End Sub

    Private Sub t_fi_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_fi.Enter
        p_info.Text = "Rozamiento interno terreno"
        t_fi.SelectAll()
    End Sub

    Private Sub t_fi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_fi.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub t_beta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_beta.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        ' An empty p_ka means the current angles gave no valid Ka, so the form stays open.
        If p_ka.Text <> "" Then
            Me.Close()
        Else
            MsgBox("Introduzca valores válidos")
        End If
    End Sub

    Private Sub t_beta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_beta.TextChanged
        Calcula_Ka()
    End Sub

    Private Sub t_fi_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_fi.TextChanged
        Calcula_Ka()
    End Sub

#End Region

End Class
