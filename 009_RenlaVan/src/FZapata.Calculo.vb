' Runs the footing calculation and shows its results on the form. Pressing F5 calls Calcular,
' which calls AsociarPilares, has z_Zapata compute against z_Zapatas, and then copies the computed
' areas, loads, soil stresses, stability checks, reinforcement, punching and socket results into
' labels. Results that vary by load case are read for the case chosen in CoHipotesis, so the
' calculation must run before any of those arrays are read. After the labels are filled, Redibujar
' redraws the view from the same z_Zapata state, and errors are reported through
' MITEVEX.Util.MostrarError.
Partial Public Class FZapata
    Inherits System.Windows.Forms.Form

    Public WithEvents Label53 As Label
    Public WithEvents TExcVNeg As TextBox
    Public WithEvents Label99 As Label
    Public WithEvents Label100 As Label
    Public WithEvents TExcUneg As TextBox
    Public WithEvents Label97 As Label
    Public WithEvents Label98 As Label
    Public WithEvents TExcVPos As TextBox
    Public WithEvents Label92 As Label
    Public WithEvents Label96 As Label
    Public WithEvents TExcUpos As TextBox
    Public WithEvents Label79 As Label
    Public WithEvents Label83 As Label
    Public WithEvents Label101 As Label
    Public WithEvents Label104 As Label
    Public WithEvents TProfCalizForzado_m As TextBox
    Public WithEvents Label102 As Label
    Public WithEvents Label103 As Label

    ''' <summary>
    ''' Only F5 is handled, and any exception that escapes Calcular is discarded here, although
    ''' Calcular already catches and reports its own errors.
    ''' </summary>
    Private Sub FZapata_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Calcular()
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Function Calcular() As Boolean
        Try
            AsociarPilares()
            ' AsociarPilares runs before the computation, and every Res_ value and Hipotesis entry
            ' read below is the result of this call.
            z_Zapata.Calcular(z_Zapatas)

            ' The pattern groups thousands and keeps two decimals, so 1234.5 shows as 1,234.50,
            ' with separators taken from the current culture.
            Me.LResAreaPlanta.Text = Format(z_Zapata.Res_AreaPlanta_m2, "#,###,##0.00")
            Dim infoCanto As String = "Canto=" + z_Zapata.Canto.ToString
            infoCanto += vbCrLf + "Canto útil=" + z_Zapata.CantoUtil.ToString
            ' The left and right plan areas of the wall, in m2, are added to the tooltip only when
            ' the footing has a wall.
            If z_Zapata.HayMuro Then
                infoCanto &= vbCrLf & "Area izquierda del muro=" & z_Zapata.GeometriaIzquierda.A & "m2"
                infoCanto &= vbCrLf & "Area derecha del muro=" & z_Zapata.GeometriaDerecha.A & "m2"
            End If
            Me.ToolTip1.SetToolTip(Me.LResAreaPlanta, infoCanto)
            Me.LResVolumen.Text = Format(z_Zapata.Res_Volumen_m3, "#,###,##0.00")
            Me.LResPesoPropio.Text = Format(z_Zapata.Res_PesoPropio_kN, "#,###,##0.00")
            ' Combo positions start at zero while the per-case result arrays are read from index
            ' 1. The first entry (SelectedIndex 0) reads case 1, and no selection (-1) gives 0,
            ' which clears the load labels instead of reading the arrays.
            Dim Indice As Integer = Me.CoHipotesis.SelectedIndex + 1
            If Indice <= 0 Then
                Me.LResRestoFzaVertical.Text = ""
                Me.LResN.Text = ""
                Me.LResQU.Text = ""
                Me.LResQV.Text = ""
            Else
                Me.LResRestoFzaVertical.Text = Format(z_Zapata.Res_RestoN_kN(Indice), "#,###,##0.00")
                Me.LResN.Text = Format(z_Zapata.Res_TotalN_kN(Indice), "#,###,##0.00")
                Me.LResQU.Text = Format(z_Zapata.Res_TotalQU_kN(Indice), "#,###,##0.00")
                Me.LResQV.Text = Format(z_Zapata.Res_TotalQV_kN(Indice), "#,###,##0.00")
                Me.LResMU.Text = Format(z_Zapata.Res_TotalMU_mkN(Indice), "#,###,##0.00")
                Me.LResMV.Text = Format(z_Zapata.Res_TotalMV_mkN(Indice), "#,###,##0.00")
                Me.LResTmedia.Text = Format(z_Zapata.Res_TensionMedia_kg_cm2(Indice), "#,###,##0.00")
                Me.LResTmaxima.Text = Format(z_Zapata.Res_TensionMax_kg_cm2(Indice), "#,###,##0.00")
                Me.LResTmaxima125.Text = Format(z_Zapata.Res_TensionMax125_kg_cm2(Indice), "#,###,##0.00")
                ' Lengths and eccentricity use a plain two-decimal pattern without thousands
                ' grouping.
                Me.LResLZ.Text = Format(z_Zapata.Res_LZ_m(Indice), "0.00")
                Me.LResLE.Text = Format(z_Zapata.Res_LE_m(Indice), "0.00")
                Me.LResEg.Text = Format(z_Zapata.Res_eg_m(Indice), "0.00")
                TSc.Text = Format(z_Zapata.Hipotesis(Indice).SC_TierrasSolera, "0.00")

                ' Sliding results are written only when the sliding check is ticked; otherwise
                ' these labels keep their previous text.
                If Me.ChDeslizamiento.Checked Then
                    Me.LResAreaApoyada.Text = Format(z_Zapata.GeometriaPlantaT(Indice).A, "0.00")
                    Me.LResQDesliza.Text = Format(z_Zapata.Res_TotalQDeslizamiento_kN(Indice), "#,###,##0.00")
                    Me.LResNDesliza.Text = Format(z_Zapata.Res_TotalNDeslizamiento_kN(Indice), "#,###,##0.00")
                    Me.LResCDSDeslizamiento.Text = Format(z_Zapata.Res_CDS_Deslizamiento(Indice), "0.00")
                End If
                ' Overturning moments and their safety factor are likewise written only when the
                ' overturning check is ticked.
                If Me.ChVuelco.Checked Then
                    Me.LResMEstU.Text = Format(z_Zapata.Res_MestabilizadorU_mkN(Indice), "#,###,##0.00")
                    Me.LResMvolU.Text = Format(z_Zapata.Res_MVolcadorU_mkN(Indice), "#,###,##0.00")
                    Me.LResMEstV.Text = Format(z_Zapata.Res_MestabilizadorV_mkN(Indice), "#,###,##0.00")
                    Me.LResMvolV.Text = Format(z_Zapata.Res_MVolcadorV_mkN(Indice), "#,###,##0.00")
                    Me.LResCDSvuelco.Text = Format(z_Zapata.Res_CDS_Vuelco(Indice), "0.00")
                End If
                Me.LResMdInf.Text = Format(z_Zapata.Res_MdInf_mKNm(Indice), "0.00")
                Me.LResMdSup.Text = Format(z_Zapata.Res_MdSup_mKNm(Indice), "0.00")
                ' A bar count of zero shows as an empty label rather than 0, and the steel area is
                ' shown only together with a nonzero count.
                If z_Zapata.Res_NRedondosSup(Indice) = 0 Then
                    Me.LResRedondosSup.Text = ""
                Else
                    Me.LResRedondosSup.Text = z_Zapata.Res_NRedondosSup(Indice).ToString
                End If
                If z_Zapata.Res_NRedondosInf(Indice) = 0 Then
                    Me.LResRedondosInf.Text = ""
                    Me.LResAsInf.Text = ""
                Else
                    Me.LResRedondosInf.Text = z_Zapata.Res_NRedondosInf(Indice).ToString
                    Me.LResAsInf.Text = z_Zapata.Res_Asinf_cm2(Indice).ToString
                End If
                If z_Zapata.Res_NRedondosSup(Indice) = 0 Then
                    Me.LResRedondosSup.Text = ""
                    Me.LResAsSup.Text = ""
                Else
                    Me.LResRedondosSup.Text = z_Zapata.Res_NRedondosSup(Indice).ToString
                    Me.LResAsSup.Text = z_Zapata.Res_AsSup_cm2(Indice).ToString
                End If
                Me.LPunzTrd.Text = Format(z_Zapata.Res_PunzTrd_Nmm2(Indice), "0.00")
                Me.ToolTip1.SetToolTip(Me.LPunzTrd, "Cuantía losa:" + Format(z_Zapata.Res_CuantiaLosa(Indice), ""))
                Me.LPunzTsd.Text = Format(z_Zapata.Res_PunzTsd_Nmm2(Indice), "0.00")
                Me.LPunzCds.Text = Format(z_Zapata.Res_PunzCDS(Indice), "0.00")
                Me.LResQUd.Text = Format(z_Zapata.Res_QUd_KNm(Indice), "0.00")
                Me.LResQVd.Text = Format(z_Zapata.Res_QVd_KNm(Indice), "0.00")
                ' When this flag is true the label reports that shear reinforcement is needed;
                ' when it is false the label shows OK.
                If z_Zapata.Res_Q_ArmaduraNecesaria(Indice) Then
                    Me.LInfoQ.Text = "Armadura necesaria"
                Else
                    Me.LInfoQ.Text = "OK"
                End If

                ' The minimum bar counts do not depend on the load case and are written back into
                ' editable text boxes.
                Me.TNRedondosMinSup.Text = z_Zapata.NumeroMinimoRedondosSup.ToString
                Me.TNRedondosMinInf.Text = z_Zapata.NumeroMinimoRedondosInf.ToString

                Me.LCalizF1.Text = Format(z_Zapata.Res_Caliz_F1(Indice), "0.00")
                Me.LCalizF2.Text = Format(z_Zapata.Res_Caliz_F2(Indice), "0.00")
                Me.LCalizF3.Text = Format(z_Zapata.Res_Caliz_F3(Indice), "0.00")
                ' The upper socket stirrups are shown as the count, then 'cØ', then the diameter.
                Me.LArmCalizCercosSup.Text = String.Concat(z_Zapata.Res_Caliz_CercosSup_N.ToString, "cØ", z_Zapata.Res_Caliz_CercosSup_D.ToString)
                ' For an exterior socket the lower stirrups repeat the upper text, and for an
                ' interior socket they show the diameter, 'a' and the spacing. Any other
                ' connection type leaves the label unchanged.
                Select Case z_Zapata.TipoConexion
                    Case EHE08.Zapata.TipoDeConexion.CalizExterior
                        Me.LArmCalizCercosInf.Text = Me.LArmCalizCercosSup.Text
                    Case EHE08.Zapata.TipoDeConexion.CalizInterior
                        Me.LArmCalizCercosInf.Text = "Ø" + z_Zapata.Res_Caliz_CercosInf_D.ToString + "a" + z_Zapata.Res_Caliz_CercosInf_S.ToString
                End Select
                ' The vertical socket bars are shown as the count followed by Ø and the diameter.
                Me.LArmCalizVertical.Text = String.Concat(z_Zapata.Res_Caliz_ArmVertical_N.ToString, "Ø", CStr(z_Zapata.Res_Caliz_ArmVertical_D))
            End If

            ' Redrawing runs after every successful calculation, whether or not a load case is
            ' selected.
            Redibujar()

        Catch ex As Exception
            ' Any failure in linking, calculating or formatting stops the label updates at that
            ' point and skips Redibujar.
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
End Class
