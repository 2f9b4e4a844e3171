' Handles editing and result events on the footing form. Admissible bearing stress is kept in step
' between a kg/cm² box and an MPa box and stored in kg/cm². Overturning, sliding and punching
' results are flagged OK or KO. Typed inputs are pushed into z_Zapata, and a change of bar
' diameter reruns Calcular. Clicking a bending or shear result opens a dialog with the current
' depth, materials and result values.
Option Explicit On

Imports BelreMex
Imports BelreMex.EHE08
Imports RenlaVan.EHE08
Imports JaldaFen
Imports SelraTra
Imports MITEVEX
Imports SW.Util
Imports ZalmeLix
Imports TelreVia
Imports TallaVik

Partial Public Class FZapata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts whichever stress box was edited and writes the result into the other box. Setting
    ''' that box's Text raises its own TextChanged, so if that leads back here, the static
    ''' SaliendoTension flag makes the nested call return True without converting again. For
    ''' example, 2 kg/cm² gives 2 × 0.098 = 0.196 MPa, shown as "0.196".
    ''' </summary>
    Private Function ColocaTensiones(ByVal sender As TextBox) As Boolean

        Static SaliendoTension As Boolean

        Try
            If SaliendoTension Then
                Return True
            Else
                SaliendoTension = True
            End If

            Dim T_Kg As Double
            Dim T_MPa As Double

            If sender Is TTensionAdmisible Then
                T_Kg = sender.Text.A_Double

                T_MPa = T_Kg * 0.098

                ' The "0.00##" format keeps two to four decimals, so the text written back may not
                ' match the exact computed value.
                TTensionAdmisible_MPa.Text = Format(T_MPa, "0.00##")

            ElseIf sender Is TTensionAdmisible_MPa Then
                T_MPa = sender.Text.A_Double

                ' This is the inverse of the factor above, so 0.196 MPa gives 2 kg/cm².
                T_Kg = T_MPa / 0.098

                TTensionAdmisible.Text = Format(T_Kg, "0.00##")
            End If

            ' The footing always stores the stress in kg/cm², whichever box was edited.
            Me.z_Zapata.TensionAdm_kg_cm2 = T_Kg

            Return True

        Catch ex As Exception
            MostrarError(ex)

        Finally
            ' Finally clears the flag on every exit, including after an error, so the next edit is
            ' not blocked.
            SaliendoTension = False
        End Try

    End Function


    Private Sub LResCDSvuelco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LResCDSvuelco.Click
    End Sub

    Private Sub LResCDSvuelco_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LResCDSvuelco.TextChanged

        Try

            ' A safety factor of at least 1 passes. For example, 1.00 shows OK, while 0.99 shows
            ' KO in red. ControlText restores the normal colour after an earlier KO.
            If LResCDSvuelco.Text.A_Double >= 1 Then
                LOkVuelco.Text = "OK"
                LOkVuelco.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            Else
                LOkVuelco.Text = "KO"
                LOkVuelco.ForeColor = Color.Red
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub LResCDSDeslizamiento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LResCDSDeslizamiento.TextChanged

        Try

            ' Sliding uses the same test as overturning: a factor of 1 or more passes.
            If LResCDSDeslizamiento.Text.A_Double >= 1 Then
                LOkDeslizamiento.Text = "OK"
                LOkDeslizamiento.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            Else
                LOkDeslizamiento.Text = "KO"
                LOkDeslizamiento.ForeColor = Color.Red
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reacts both to a pick from the list and to typing. IsNumeric skips half-typed text, so only
    ''' numeric values reach the footing and start a recalculation. Any error is silently ignored.
    ''' </summary>
    Private Sub CoDiametroSup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoDiametroSup.SelectedIndexChanged, CoDiametroSup.TextChanged
        Try

            If IsNumeric(CoDiametroSup.Text) Then
                z_Zapata.DiametroSup_mm = CoDiametroSup.Text.A_Double
                Calcular()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoDiametroInf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoDiametroInf.SelectedIndexChanged, CoDiametroInf.TextChanged
        Try
            If IsNumeric(CoDiametroInf.Text) Then
                z_Zapata.DiametroInf_mm = CoDiametroInf.Text.A_Double
                Calcular()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub LPunzCds_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LPunzCds.TextChanged

        Try

            ' Punching uses the same pass rule: a factor of 1 or more shows OK.
            If LPunzCds.Text.A_Double >= 1 Then
                LOkPunzonamiento.Text = "OK"
                LOkPunzonamiento.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            Else
                LOkPunzonamiento.Text = "KO"
                LOkPunzonamiento.ForeColor = Color.Red
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Clicking either the bottom bar count or the bottom moment opens the bending dialog with the
    ''' bottom moment, passed with its sign unchanged.
    ''' </summary>
    Private Sub LResRedondosInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LResRedondosInf.Click, LResMdInf.Click

        Try
            Dim Momento As Double = LResMdInf.Text.A_Double

            Dim EF As New FFlexionSimpleT
            EF.IniciarFormulario(TipoElemento.Zapata, z_Zapata.EHE_Mat, 1, z_Zapata.Canto, Momento, False)
            EF.ShowDialog()
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub


    Private Sub LResMdSup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LResRedondosSup.Click, LResMdSup.Click

        Try
            ' The top moment is negated, so the bending dialog receives it with the opposite sign
            ' to the bottom one.
            Dim Momento As Double = -LResMdSup.Text.A_Double

            Dim EF As New FFlexionSimpleT
            EF.IniciarFormulario(TipoElemento.Zapata, z_Zapata.EHE_Mat, 1, z_Zapata.Canto, Momento, False)
            EF.ShowDialog()
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub LResQUd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LResQUd.Click

        Try

            ' Hypotheses are numbered from 1, so the first item in the combo (index 0) reads
            ' result 1. With nothing selected, the index is -1, which gives 0.
            Dim Hip As Integer = CoHipotesis.SelectedIndex + 1
            Dim VRd As Double = LResQUd.Text.A_Double

            ' The steel passed to the shear dialog is the sum of the bottom and top areas for the
            ' selected hypothesis.
            Dim As_T_cm2 As Double = z_Zapata.Res_Asinf_cm2(Hip) + z_Zapata.Res_AsSup_cm2(Hip)

            Dim EF As New FCortante
            EF.IniciarFormulario(1, _
                       z_Zapata.CantoUtil, _
                       z_Zapata.EHE_Mat, _
                       VRd, _
                       0, _
                       As_T_cm2, _
                       0, _
                       TipoElemento.Zapata, _
                       0, _
                       False, _
                       False, _
                       0)
            EF.ShowDialog()
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub TNRedondosMinSup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNRedondosMinSup.TextChanged
        Try
            ' Conversion errors are swallowed, so invalid text leaves the previous minimum bar
            ' count in place.
            z_Zapata.NumeroMinimoRedondosSup = TNRedondosMinSup.Text.A_Integer
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TNRedondosMinInf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNRedondosMinInf.TextChanged
        Try
            z_Zapata.NumeroMinimoRedondosInf = TNRedondosMinInf.Text.A_Integer
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CoTipoZapata_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoTipoZapata.DropDown

        ' Aquí no le quitamos el contenido y así puedo entrar cuando es vacío
        z_Zapatas.RellenaComboTiposZapata(CoTipoZapata)

    End Sub

    Private Sub CoTipoZapata_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoTipoZapata.TextChanged
        Try
            ' Whatever text is typed is stored as the footing type, whether or not it appears in
            ' the list.
            z_Zapata.TipoZapata = CoTipoZapata.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TExcUpos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TExcUpos.TextChanged


        ' Unlike the handlers above, these eccentricity and depth handlers have no Try block, so
        ' any exception from conversion or assignment reaches the event's caller.
        z_Zapata.Exc_U_Pos = TExcUpos.Text.A_Double

    End Sub

    Private Sub TExcUneg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TExcUneg.TextChanged

        z_Zapata.Exc_U_Neg = TExcUneg.Text.A_Double

    End Sub

    Private Sub TExcVPos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TExcVPos.TextChanged

        z_Zapata.Exc_V_Pos = TExcVPos.Text.A_Double

    End Sub

    Private Sub TExcVNeg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TExcVNeg.TextChanged

        z_Zapata.Exc_V_Neg = TExcVNeg.Text.A_Double

    End Sub

    Private Sub TProfCalizForzado_m_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TProfCalizForzado_m.TextChanged

        z_Zapata.ProfundidadCalizForzado_m = TProfCalizForzado_m.Text.A_Double

    End Sub
End Class
