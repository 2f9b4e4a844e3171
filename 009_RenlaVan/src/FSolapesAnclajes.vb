' Calculates, for a reinforcing bar of a chosen diameter and a concrete/steel material, the
' straight anchorage length, the net anchorage length, the lap factor and the lap length. Every
' option change, diameter edit, form activation and material edit reruns Calc_Ancl. Calc_Ancl
' reads the radio buttons and the diameter combo, calls EHE08.Anclajes, and writes the results to
' labels. A caller may set EHE_Mat and DiametroPorDefecto before showing the form; otherwise Load
' supplies defaults.
Option Explicit On

Imports TallaVik

Partial Public Class FSolapesAnclajes
    Public EHE_Mat As BelreMex.CMaterial  'Material al que se calculan los anclajes y solapes
    Public DiametroPorDefecto As Double  'diámetro que se asignará si es cero

    Private Sub _o_pos_1_CheckedChanged(sender As Object, e As EventArgs) Handles o_pos_1.CheckedChanged
        Calc_Ancl()
    End Sub

    Private Sub _o_pos_0_CheckedChanged(sender As Object, e As EventArgs) Handles o_pos_0.CheckedChanged
        Calc_Ancl()
    End Sub

    Private Sub Calc_Ancl()
        ' Change handlers can fire before Load assigns a material, so this exit avoids using a
        ' null material.
        If EHE_Mat Is Nothing Then Exit Sub
        Dim Diam As Double = CoDiametro.Text.A_Double(False)
        Dim Pos As Integer
        ' Bar position code is 1 when o_pos_0 is checked and 2 otherwise.
        If o_pos_0.Checked = True Then Pos = 1 Else Pos = 2
        Dim l As Double = EHE08.Anclajes.LongitudAnclajeRecto(Diam, EHE_Mat, Pos)
        P_L.Text = Format(l, "0.00")
        ' Net length is 70% of l, but never less than the diameter or 15. For example, l=40 and
        ' Diam=12 give max(28, 15) = 28, while l=18 gives max(12.6, 15) = 15.
        Dim lneta As Double = Math.Max(0.7 * l, Math.Max(Diam, 15))
        P_Neta.Text = Format(lneta, "0.00")
        Dim esf As Boolean
        If o_esf_1.Checked = True Then esf = True
        Dim Dist As Integer
        If o_d_0.Checked = True Then Dist = 1 Else Dist = 2
        Dim PB As Double
        ' PB stays 0 if none of o_pp_0..o_pp_4 is checked.
        If o_pp_0.Checked = True Then PB = 20
        If o_pp_1.Checked = True Then PB = 25
        If o_pp_2.Checked = True Then PB = 33
        If o_pp_3.Checked = True Then PB = 50
        If o_pp_4.Checked = True Then PB = 60
        Dim alfa As Double = EHE08.Anclajes.AlfaSolape(Dist, PB, esf)
        ' An empty format string shows alfa unrounded.
        P_Alfa.Text = Format(alfa, "")
        ' Lap length scales the anchorage length, e.g. alfa 1.4 with l 40 gives 56.
        Dim Lsol As Double = alfa * l
        P_Solape.Text = Format(Lsol, "0.00")
    End Sub

    Private Sub P_Fyk_Click(sender As Object, e As EventArgs) Handles P_Fyk.Click, P_Fck.Click
        Try
            ' After the material is edited, the labels and results are refreshed so they match it.
            EHE_Mat.MostrarPantallaEditar()
            PonerDatosMaterial()
            Calc_Ancl()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub FSolapesAnclajes_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Try
            Calc_Ancl()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub _o_esf_1_CheckedChanged(sender As Object, e As EventArgs) Handles o_esf_1.CheckedChanged, o_esf_0.CheckedChanged
        Try
            ' f_pp is hidden unless o_esf_0 is checked, but Calc_Ancl still reads its options.
            f_pp.Visible = o_esf_0.Checked
            Calc_Ancl()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub _o_d_0_CheckedChanged(sender As Object, e As EventArgs) Handles o_d_0.CheckedChanged, o_d_1.CheckedChanged
        Try
            Calc_Ancl()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub FSolapesAnclajes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Without a supplied material, a reinforced-concrete EHE08 material in kN and m is
            ' created.
            If EHE_Mat Is Nothing Then EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.EHE08)
            RellenaComboRedondosArmado(CoDiametro)
            If DiametroPorDefecto <= 0 Then DiametroPorDefecto = 12
            ' Setting the text raises TextChanged, which runs the first calculation.
            CoDiametro.Text = Format(DiametroPorDefecto, "")
            PonerDatosMaterial()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Function PonerDatosMaterial() As Boolean
        Try
            P_Fck.Text = EHE_Mat.Hormigon.fck_Nmm2
            ' The cast throws if AceroPasivo is not an EHE08.Acero; the exception is caught and
            ' shown.
            P_Fyk.Text = CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub _o_pp_0_CheckedChanged(sender As Object, e As EventArgs) Handles o_pp_0.CheckedChanged, o_pp_1.CheckedChanged, o_pp_2.CheckedChanged, o_pp_3.CheckedChanged, o_pp_4.CheckedChanged
        Calc_Ancl()
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub CoDiametro_TextChanged(sender As Object, e As EventArgs) Handles CoDiametro.TextChanged
        Calc_Ancl()
    End Sub
End Class
