''' <summary>
''' Lets the user pick a material type from a radio group and returns it through the public field
''' z_TipoMaterial. F3 or the accept bar button map the selected index to an enum value, set
''' DialogResult to OK and close the form. The cancel button sets Cancel and closes without touching
''' the field.
''' </summary>
Public Class XF_SeleccionarTipoMaterial

    ' Variables
    Public z_TipoMaterial As CMaterial.TipoMaterial


    ''' <summary>
    ''' Any exception raised here is swallowed silently, and keys other than F3 do nothing.
    ''' </summary>
    Private Sub XF_SeleccionarTipoMaterial_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode

                Case Keys.F3 ' F3 aceptar
                    PulsarAceptar()

                Case Else

            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try


            ' Radio item order must match this mapping; for example, index 4 gives HormigonArmado.
            ' An index outside 0–6, such as -1 when nothing is selected, leaves z_TipoMaterial
            ' unchanged but still closes with OK.
            Select Case RaTipoMaterial.SelectedIndex
                Case 0 : z_TipoMaterial = CMaterial.TipoMaterial.Hormigon
                Case 1 : z_TipoMaterial = CMaterial.TipoMaterial.ArmaduraPasiva
                Case 2 : z_TipoMaterial = CMaterial.TipoMaterial.ArmaduraActiva
                Case 3 : z_TipoMaterial = CMaterial.TipoMaterial.Acero
                Case 4 : z_TipoMaterial = CMaterial.TipoMaterial.HormigonArmado
                Case 5 : z_TipoMaterial = CMaterial.TipoMaterial.HormigonPretensado
                Case 6 : z_TipoMaterial = CMaterial.TipoMaterial.Otro
            End Select

            Me.DialogResult = DialogResult.OK
            Me.Close()

            Return True
        Catch ex As Exception
            ' After showing the error, the function falls through and returns the default False.
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarCancelar() As Boolean
        Try

            Me.DialogResult = DialogResult.Cancel
            Me.Close()

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BBI_Aceptar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
        PulsarAceptar()
    End Sub

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        PulsarCancelar()
    End Sub
End Class
