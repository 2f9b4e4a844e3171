' At startup, the UI culture is set from the configured "Language" parameter, or from the current
' culture when that parameter is empty.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                Dim idioma As String = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("Language")
                ' An empty setting falls back to the culture's tag, e.g. "es-ES".
                If idioma = "" Then idioma = My.Application.Culture.IetfLanguageTag
                ' Any exception here is caught, so startup continues with the prior UI culture.
                My.Application.ChangeUICulture(idioma)
            Catch ex As Exception
            End Try
        End Sub

    End Class

End Namespace
