Option Strict Off
Option Explicit On

''' <summary>
''' Cortante y cercos según ACI 318-08 (cap. 11) con ACI08_Cortante. ACI08_Cortante.Formulario
''' la devuelve con los datos ya cargados; desde la ventana principal se abre vacía.
''' </summary>
Public Class FCortanteAci

    ''' <summary>
    ''' Material (hormigón ACI y acero pasivo). Si nadie lo asigna se crea uno por defecto al cargar.
    ''' </summary>
    Public z_Material As BelreMex.CMaterial
    ''' <summary>
    ''' Coeficiente de reducción de resistencia φ; 0 toma el 0,75 del cortante.
    ''' </summary>
    Public z_Fhi As Double = 0.75

#Region " Procedimientos "

    ''' <summary>
    ''' Builds the one-line summary of the concrete f'c and the passive steel fy, formatting each
    ''' with up to two decimals (for example 27.5 shows as 27.5 and 30 as 30). The steel is cast to
    ''' the EHE-08 steel type to read fyk_Nmm2.
    ''' </summary>
    Private Sub PonerMaterial()
        Try
            LMaterial.Text = "f'c = " & Format(z_Material.HormigonAci.fc_Nmm2, "0.##") & " N/mm²    fy = " &
                             Format(CType(z_Material.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2, "0.##") & " N/mm²"
        Catch ex As Exception
            ' Any failure, such as a missing material or a steel object that is not of that type,
            ' blanks the label instead of raising an error dialog.
            LMaterial.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Empties the ten output labels, LInfo included. It runs before each calculation and after a
    ''' material edit, so no figure from an earlier run or an earlier material stays on screen.
    ''' </summary>
    Private Sub LimpiarResultados()
        For Each L As Label In New Label() {LVc, LVci, LVcw, LVs, LVsMax, LAsv, LAsMin, LAsNec, LSeparacion, LInfo}
            L.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Parses every input box with A_Double, passes the values and z_Fhi to ACI08_Cortante, and
    ''' writes its results to the labels. Any exception is shown through MostrarError.
    ''' </summary>
    Private Sub Calcular()
        Try
            LimpiarResultados()
            Dim C As New ACI08_Cortante(z_Material, TVu_kN.Text.A_Double, Tbw_m.Text.A_Double, Td_m.Text.A_Double,
                                        ChPretensado.Checked, Th_m.Text.A_Double, TAps.Text.A_Double, Tdp_m.Text.A_Double,
                                        TVd_kN.Text.A_Double, TVp_kN.Text.A_Double, TMu_mkN.Text.A_Double, TMd_mkN.Text.A_Double,
                                        TAchf_m2.Text.A_Double, TYchf_m.Text.A_Double, TIchf_m4.Text.A_Double, TPinf_kN.Text.A_Double,
                                        Tdb_mm.Text.A_Double, TLx_m.Text.A_Double, z_Fhi)
            ' On failure only the library's message appears; every other label stays empty from
            ' the clearing step above.
            If Not C.Calcular() Then
                LInfo.Text = C.MsgError
                Exit Sub
            End If
            Dim F As String = "#,###,##0.00"
            LVc.Text = Format(C.Vc_kN, F)
            ' Vci and Vcw are shown only for a prestressed section; otherwise they keep the blank
            ' text set by LimpiarResultados.
            If ChPretensado.Checked Then
                LVci.Text = Format(C.Vci_kN, F)
                LVcw.Text = Format(C.Vcw_kN, F)
            End If
            LVs.Text = Format(C.Vs_kN, F)
            LVsMax.Text = Format(C.VsMax_kN, F)
            LAsv.Text = Format(C.As_v_cm2m, F)
            LAsMin.Text = Format(C.As_min_cm2m, F)
            LAsNec.Text = Format(C.As_necesario_cm2m, F)
            ' Stirrup spacing is requested only when both the bar diameter and the number of legs
            ' are positive, so a zero leg count never reaches SeparacionCercos_cm.
            If CoDiametroCercos.Text.A_Double > 0 And TNRamas.Text.A_Integer > 0 Then
                LSeparacion.Text = C.SeparacionCercos_cm(CoDiametroCercos.Text.A_Double, TNRamas.Text.A_Integer).ToString
            End If
            ' Trim removes the joining spaces when either message is empty; with both empty the
            ' label ends up as "".
            LInfo.Text = Trim(C.MsgError & "  " & C.Info_As_min)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region " Eventos "

    ''' <summary>
    ''' The diameter text is saved before the combo is filled and written back after, so a value set
    ''' on the form before it loads is kept.
    ''' </summary>
    Private Sub FCortanteAci_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Diametro As String = CoDiametroCercos.Text
            RellenaComboRedondosArmado(CoDiametroCercos)
            CoDiametroCercos.Text = Diametro
            ' With no material assigned, an ACI-08 reinforced concrete material in kN and m is
            ' created.
            If z_Material Is Nothing Then z_Material = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Aci08)
            PonerMaterial()
            ' Called directly so the prestressing inputs match the checkbox state when the form
            ' first opens.
            GrPretensado_Activar()
            LimpiarResultados()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Every control in the group except the checkbox follows its state, so the checkbox itself
    ''' stays clickable.
    ''' </summary>
    Private Sub GrPretensado_Activar() Handles ChPretensado.CheckedChanged
        For Each Ctl As Control In GrPretensado.Controls
            If Ctl IsNot ChPretensado Then Ctl.Enabled = ChPretensado.Checked
        Next
    End Sub

    Private Sub BCalcular_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCalcular.Click
        Calcular()
    End Sub

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The material is edited in place, then the summary is refreshed and the results are cleared
    ''' because they were computed with the old values.
    ''' </summary>
    Private Sub BMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BMaterial.Click
        Try
            z_Material.MostrarPantallaEditar()
            PonerMaterial()
            LimpiarResultados()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' All sixteen numeric input boxes share this one KeyPress handler; the stirrup diameter combo
    ''' and TNRamas are not among them.
    ''' </summary>
    Private Sub Datos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TVu_kN.KeyPress, Tbw_m.KeyPress, Th_m.KeyPress, Td_m.KeyPress, TAps.KeyPress, Tdp_m.KeyPress, TVd_kN.KeyPress, TVp_kN.KeyPress, TMu_mkN.KeyPress, TMd_mkN.KeyPress, TAchf_m2.KeyPress, TYchf_m.KeyPress, TIchf_m4.KeyPress, TPinf_kN.KeyPress, Tdb_mm.KeyPress, TLx_m.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

#End Region

End Class
