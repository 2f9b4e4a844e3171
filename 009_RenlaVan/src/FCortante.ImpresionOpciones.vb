' Event handlers for the shear form's toolbar and options. Printing builds a report editor object,
' titles it and passes it to ImprimirCortante, but only when EsDemo returns False. Changing the
' situation combo refreshes the material through ColocaMaterial. The compressed-reinforcement box
' toggles the diameter controls, and the simple-support button opens FApoyos seeded with this
' form's values.
Imports BelreMex.EHE08

Partial Public Class FCortante
    Inherits System.Windows.Forms.Form

    '----- CLASES DE TIPO GENERAL DEL PROGRAMA -----

    '----- CLASES DE TIPO GENERAL DEL MODULO -----

    Private Sub TSB_Imprimir_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_Imprimir.Click
        Try
            Dim z_E1 As String = ""
            Dim z_E2 As String = ""
            Dim z_E3 As String = ""
            If EsDemo(z_E1, z_E2, z_E3) = False Then
                'clases STR GENERAL
                Dim mivi As New SelraTra.ClassSelraTra
                'INICIAMOS PARA IMPRIMIR
                mivi.IniciarEditor()
                ' Title fields are set after IniciarEditor and before ImprimirCortante receives
                ' the object.
                mivi.TituloNombre = "STR Cálculo a cortante"
                mivi.TituloFecha = Format(Now, "dd/MM/yyyy")

                '-----LLAMADA A IMPRIMIR-----
                ImprimirCortante(mivi)
            Else
                MsgBox("Copia no registrada")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub CoSituacion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CoSituacion.SelectedIndexChanged
        Try
            ' _Situacion is stored first so ColocaMaterial works with the newly selected
            ' situation.
            _Situacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion)
            Call ColocaMaterial()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChHayArmaduraComprimida_CheckedChanged(sender As Object, e As EventArgs) Handles ChHayArmaduraComprimida.CheckedChanged
        Try
            Dim x As Boolean
            ' One flag drives all six minimum and maximum diameter labels and combos, so they
            ' always show or hide together.
            x = ChHayArmaduraComprimida.Checked
            LFiMin.Visible = x
            LLFiMin.Visible = x
            CoFiMin.Visible = x
            LFiMax.Visible = x
            LLFiMax.Visible = x
            CoFiMax.Visible = x
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_ApoyoSimple_Click(sender As Object, e As EventArgs) Handles TSB_ApoyoSimple.Click
        Try
            ' Using disposes the dialog once the modal ShowDialog returns; the shear value comes
            ' from the LVsu label's text.
            Using f As New FApoyos
            f.TTetaGrados.Text = TTeta_1.Text
            f.TAlfaGrados.Text = TAlfa.Text
            f.TVs_kN.Text = LVsu.Text
            f.z_MaterialArmadura = EHE_Mat
            f.ShowDialog()
            End Using
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
