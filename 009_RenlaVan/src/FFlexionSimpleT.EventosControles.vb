' Event handlers for the flexure form: most input changes simply rerun Calcular, while three
' handlers do more. The shear button collects web width and depth from the active section tab,
' prefers an explicit P_d depth, sets the top/bottom flag from the element type and opens
' FCortante, then copies its result label back. The N-M diagram button attaches the reinforcement
' to _Seccion only for the duration of the call. Changing the situation rebuilds the material
' before recalculating.
Option Strict Off
Option Explicit On

#Region " Librerias "

Imports BelreMex
Imports BelreMex.EHE08
Imports JaldaFen.ELU
Imports SW.Serializacion.Deserializar
Imports TallaVik

#End Region

Partial Public Class FFlexionSimpleT
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region " Eventos Controles "

    Private Sub TSB_Cortante_Click(sender As Object, e As EventArgs) Handles TSB_Cortante.Click

        Dim z_Canto As Double
        Dim z_AnchoAlma As Double
        Dim z_Estribo As Double

        Try

            z_Estribo = CoDiametroCercos.Text.A_Double

            ' Tab 0 reads TAncho/TCanto and tab 1 reads t_st_3 as web width and t_st_1 as depth;
            ' any other index leaves both at 0.
            Select Case TabSeccion.SelectedIndex

                Case 0 'Rectangular
                    z_AnchoAlma = TAncho.Text.A_Double
                    z_Canto = TCanto.Text.A_Double

                Case 1
                    z_AnchoAlma = t_st_3.Text.A_Double
                    z_Canto = t_st_1.Text.A_Double
            End Select

            ' A filled P_d overrides the depth taken from the tab, e.g. a tab depth of 0.60 with
            ' P_d showing 0.55 sends 0.55 to FCortante.
            If P_d.Text <> "" Then
                z_Canto = P_d.Text.A_Double
            End If

            Dim z_Canto_util As Double = p_asfinal_0.Text.A_Double

            Dim z_Superior As Boolean
            ' Only these three element types mark the reinforcement as top (True); every other
            ' type passes False.
            Select Case z_TipoElemento
                Case BelreMex.EHE08.TipoElemento.CoronacionPilote,
                        BelreMex.EHE08.TipoElemento.ZapBiPil,
                        BelreMex.EHE08.TipoElemento.Pantalla
                    z_Superior = True
                Case Else
                    z_Superior = False
            End Select

            Dim z_DiamComprimida As Double = 0
            ' The compressed bar diameter is sent only when there is compression steel (P_As2 >
            ' 0); otherwise FCortante receives 0.
            If P_As2.Text.A_Double > 0 Then z_DiamComprimida = CoDiametroC.Text.A_Double

            Dim z_Cort As New FCortante
            z_Cort.IniciarFormulario(z_AnchoAlma, z_Canto, EHE_Mat, 0, 0,
                                 z_Canto_util, z_Estribo,
                                 z_TipoElemento, 2, , z_Superior, z_DiamComprimida)


            ' IniciarFormulario has returned at this point, so its LIncT label already holds the
            ' value shown here.
            UsCortante.Text = z_Cort.LIncT.Text

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub TAncho_TextChanged(sender As Object, e As EventArgs) Handles TAncho.TextChanged
        Calcular()
    End Sub

    Private Sub ChMinimosManuales_CheckedChanged(sender As Object, e As EventArgs) Handles ChMinimosManuales.CheckedChanged

        Try
            ' Both minimum fields are editable only while the manual-minimums box is ticked.
            TMinGeoTraccion.Enabled = ChMinimosManuales.Checked
            TMinGeoCompresion.Enabled = ChMinimosManuales.Checked
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CoDiametroT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoDiametroT.SelectedIndexChanged
        Calcular()
    End Sub

    Private Sub CoDiametroC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoDiametroC.SelectedIndexChanged
        Calcular()
    End Sub

    Private Sub TSM_Multiplicar085_CheckedChanged(sender As Object, e As EventArgs)
        Calcular()
    End Sub

    Private Sub CoDiametroCercos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoDiametroCercos.SelectedIndexChanged
        Calcular()
    End Sub

    Private Sub TSB_DiagramaNM_Click(sender As Object, e As EventArgs) Handles TSB_DiagramaNM.Click
        Try
            ' The reinforcement is attached before building the diagram and removed in Finally, so
            ' _Seccion is restored even when the diagram call throws.
            AsignarArmadoSeccion()

            Dim z_Materiales As New BelreMex.ColMateriales
            Call z_Materiales.Add(EHE_Mat)

            ' One-element array carrying only the design moment M_y; its other fields keep their
            ' defaults.
            Dim z_Solicitaciones(0) As AccionesNormales
            z_Solicitaciones(0).M_y = t_md.Text.A_Double

            Dim z_SegundoOrden As Boolean = False
            ' Index 1 of CoUds turns on the second-order flag passed to the diagram.
            If CoUds.SelectedIndex = 1 Then z_SegundoOrden = True

            _Seccion.PantallaSolicitacionesNormales(z_Materiales, z_Solicitaciones, BelreMex.EHE08.TiposSituacion.Persistente,
                                                    z_SegundoOrden, )
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        Finally
            QuitarArmadoSeccion()
        End Try
    End Sub

    Private Sub CoSituacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSituacion.SelectedIndexChanged
        Try
            z_Situacion = TipoSituacionDelCombo(CoSituacion)
            ' The material must be rebuilt for the new situation before Calcular, or the
            ' calculation would use the previous situation's design strengths.
            Call PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, z_Situacion)
            Calcular()
        Catch
        End Try
    End Sub

#End Region

End Class
