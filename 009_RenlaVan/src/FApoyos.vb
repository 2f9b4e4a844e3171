Option Strict Off
Option Explicit On

''' <summary>
''' Armadura longitudinal que hay que anclar en un apoyo simple por la tracción que añade el
''' cortante (EHE08.ApoyoSimple.As_necesaria_cm2). El cortante la abre con θ, α, Vsu y su material.
''' </summary>
Public Class FApoyos

    ''' <summary>
    ''' Material del acero pasivo. Si nadie lo asigna se crea un hormigón armado por defecto al cargar.
    ''' </summary>
    Public z_MaterialArmadura As BelreMex.CMaterial

#Region " Procedimientos "

    ''' <summary>
    ''' Casts the passive steel to an EHE08 steel and reads fyd for the situation chosen in
    ''' CoSituacion. It needs z_MaterialArmadura to be set, which Load does before its first
    ''' calculation.
    ''' </summary>
    Private ReadOnly Property Fyd_Nmm2() As Double
        Get
            Return CType(z_MaterialArmadura.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion))
        End Get
    End Property

    Private Sub Calcular()
        Try
            ' Outputs are blanked first, so any early exit or exception leaves empty labels
            ' instead of stale results.
            LIncT.Text = "" : LAs.Text = "" : LNRedondos.Text = ""
            Dim fyd As Double = Fyd_Nmm2
            LFyd.Text = Format(fyd, "0.00")
            ' A non-positive fyd or design shear stops here, after fyd has been shown.
            If fyd <= 0 Or TVd_kN.Text.A_Double <= 0 Then Exit Sub
            Dim IncT As Double
            ' Angles typed in degrees are passed in radians, e.g. 45 becomes π/4 ≈ 0.785. IncT is
            ' declared without a value and is displayed after this call.
            Dim AsNec As Double = EHE08.ApoyoSimple.As_necesaria_cm2(TVd_kN.Text.A_Double, TVs_kN.Text.A_Double,
                                                                    TTetaGrados.Text.A_Double * Math.PI / 180,
                                                                    TAlfaGrados.Text.A_Double * Math.PI / 180, fyd, IncT)
            LIncT.Text = Format(IncT, "0.00")
            LAs.Text = Format(AsNec, "0.00")
            ' The label is the bar count, then Ø, then the combo text, e.g. a count of 4 with 12
            ' selected shows "4 Ø12".
            LNRedondos.Text = EHE08.NumeroRedondos(AsNec, CoDiametro.Text.A_Double).ToString & " Ø" & CoDiametro.Text
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region " Eventos "

    Private Sub FApoyos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The typed diameter is saved and restored around refilling the combo, so any value
            ' set before Load survives.
            Dim Diametro As String = CoDiametro.Text
            RellenaComboRedondosArmado(CoDiametro)
            CoDiametro.Text = Diametro
            BelreMex.EHE08.RellenaComboTiposSituacion(CoSituacion)
            ' A situation must be selected before Calcular, because Fyd_Nmm2 reads it.
            If CoSituacion.Items.Count > 0 Then CoSituacion.SelectedIndex = 0
            ' A material assigned by the caller before showing the form is kept. Otherwise a
            ' default one is created here.
            If z_MaterialArmadura Is Nothing Then z_MaterialArmadura = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
            BAcero.Text = z_MaterialArmadura.AceroPasivo.Denominacion
            Calcular()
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

    Private Sub BAcero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAcero.Click
        Try
            ' After editing, the steel name and the results are refreshed with the new material.
            z_MaterialArmadura.MostrarPantallaEditar()
            BAcero.Text = z_MaterialArmadura.AceroPasivo.Denominacion
            Calcular()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub Datos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TVd_kN.KeyPress, TVs_kN.KeyPress, TTetaGrados.KeyPress, TAlfaGrados.KeyPress
        ' One handler fixes the decimal separator for all four numeric inputs.
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

#End Region

End Class
