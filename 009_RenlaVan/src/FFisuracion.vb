Option Strict Off
Option Explicit On

''' <summary>
''' Comprobación de fisuración de una sección rectangular (EHE-08 art. 49) con
''' EHE08.ELS.Fisuracion. Los datos se pueden rellenar desde fuera antes de mostrarla (flexión
''' simple pasa título, dimensiones, Mk, As, Ø y separación).
''' </summary>
Public Class FFisuracion

    ''' <summary>
    ''' Material de la sección. Si nadie lo asigna se crea un hormigón armado por defecto al cargar.
    ''' </summary>
    Public EHE_Mat As BelreMex.CMaterial

#Region " Procedimientos "

    ''' <summary>
    ''' Material strengths are shown for the cracking limit state situation.
    ''' </summary>
    Private Sub PonerMaterial()
        PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, BelreMex.EHE08.TiposSituacion.EstadoLimiteFisuracion)
    End Sub

    ''' <summary>
    ''' Empties the nine result labels, LResultado included, before each calculation and after a
    ''' material edit.
    ''' </summary>
    Private Sub LimpiarResultados()
        For Each L As Label In New Label() {LAcEficaz, LSm, LMfis, LSigmaS, LSigmaSr, LEsm, LWk, LWmax, LResultado}
            L.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' k1 = 0,125 en flexión y 0,25 en tracción pura; β = 1,3 con acciones directas y 1,7 con
    ''' indirectas; k2 = 1,0 con cargas instantáneas no repetidas y 0,5 con las de larga duración.
    ''' </summary>
    Private Sub Calcular()
        Try
            LimpiarResultados()
            ' "F" selects bending and "T" pure tension. The same flag chooses whether the cracking
            ' moment or the cracking axial force is displayed.
            Dim Esfuerzo As String = If(o_esf_0.Checked, "F", "T")
            Dim K1 As Double = If(o_esf_0.Checked, 0.125, 0.25)
            Dim Beta As Double = If(ChIndirectas.Checked, 1.7, 1.3)
            Dim K2 As Double = If(ChLargaDuracion.Checked, 0.5, 1.0)
            Dim S_cm As Double = t_s.Text.A_Double

            Dim Ac, Mfis, Nfis, Sm, SigmaS, SigmaSr, Esm, Wk, Wmax As Double
            Dim Rotura, Ok As Boolean
            ' Checked before the library call; the results were already cleared, so the screen
            ' shows no figures.
            If t_As.Text.A_Double <= 0 Then
                MsgBox("Indique la armadura traccionada As")
                Exit Sub
            End If
            ' The trailing variables receive the results, and a False return means the data were
            ' rejected.
            If Not EHE08.ELS.Fisuracion.Calcular(t_ancho.Text.A_Double, t_canto.Text.A_Double, EHE_Mat, Beta, K1, K2,
                                                 t_As.Text.A_Double, t_rec.Text.A_Double, CoDiametroT.Text.A_Double, S_cm, Esfuerzo,
                                                 T_Mk.Text.A_Double, T_Nk.Text.A_Double, Ac, Mfis, Nfis, Sm, SigmaS, SigmaSr,
                                                 Rotura, Esm, Wk, Wmax, Ok) Then
                LResultado.Text = "Datos incorrectos"
                LResultado.ForeColor = Color.Red
                Exit Sub
            End If

            LAcEficaz.Text = Format(Ac, "0.00")
            LSm.Text = Format(Sm, "0.00")
            ' The tensile case divides Nfis by 1000; for example, Nfis = 125000 prints 125.00 kN.
            LMfis.Text = If(Esfuerzo = "F", Format(Mfis, "0.00") & " m·kN", Format(Nfis / 1000, "0.00") & " kN")
            LSigmaS.Text = Format(SigmaS, "0.00")
            LSigmaSr.Text = Format(SigmaSr, "0.00")
            ' Esm is scaled by 1000 for display; for example, 0.00062 prints 0.620.
            LEsm.Text = Format(Esm * 1000, "0.000")
            ' When Rotura is set, no crack width is shown, and the verdict below reports
            ' insufficient reinforcement instead.
            LWk.Text = If(Rotura, "---", Format(Wk, "0.000"))
            LWmax.Text = Format(Wmax, "0.0")
            If Ok Then
                LResultado.Text = "CUMPLE: wk ≤ wmax"
                LResultado.ForeColor = Color.Blue
            Else
                ' A failed check is split into two cases: the steel stress exceeds fyd (Rotura),
                ' or the crack width exceeds the limit.
                LResultado.Text = If(Rotura, "ARMADURA INSUFICIENTE: σs > fyd", "NO CUMPLE: wk > wmax")
                LResultado.ForeColor = Color.Red
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region " Eventos "

    Private Sub FFisuracion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Diametro As String = CoDiametroT.Text
            RellenaComboRedondosArmado(CoDiametroT)
            ' Keeps any diameter set before loading and otherwise defaults to 16.
            If Diametro <> "" Then CoDiametroT.Text = Diametro Else CoDiametroT.Text = "16"
            ' With no material assigned, an EHE-08 reinforced concrete material in kN and m is
            ' created.
            If EHE_Mat Is Nothing Then EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
            PonerMaterial()
            LimpiarResultados()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCalcular_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCalcular.Click
        Calcular()
    End Sub

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The concrete and steel buttons both open the same material editor.
    ''' </summary>
    Private Sub BMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BHormigon.Click, BAcero.Click
        Try
            EHE_Mat.MostrarPantallaEditar()
            PonerMaterial()
            LimpiarResultados()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The seven numeric inputs share one KeyPress handler.
    ''' </summary>
    Private Sub Datos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_ancho.KeyPress, t_canto.KeyPress, T_Mk.KeyPress, T_Nk.KeyPress, t_As.KeyPress, t_s.KeyPress, t_rec.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' Only o_esf_0 is wired here, and CheckedChanged fires both when it is checked and when it is
    ''' unchecked. Load does not call this handler, so the initial enabled state comes from the
    ''' designer.
    ''' </summary>
    Private Sub o_esf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles o_esf_0.CheckedChanged
        ' Flexión usa el momento y tracción el axil.
        T_Mk.Enabled = o_esf_0.Checked
        T_Nk.Enabled = Not o_esf_0.Checked
    End Sub

#End Region

End Class
