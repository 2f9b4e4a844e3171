Namespace My

    ''' <summary>
    ''' Mono graba vacíos los ajustes que no han cambiado en la sesión (los colores y los números se
    ''' leen vacíos al abrir otra vez el programa): antes de grabar se dan todos por cambiados.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings

        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Valor As System.Configuration.SettingsPropertyValue In PropertyValues
                Valor.PropertyValue = Valor.PropertyValue
            Next
        End Sub

    End Class

End Namespace
