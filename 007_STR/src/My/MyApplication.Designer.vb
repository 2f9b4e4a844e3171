Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ''' <summary>
        ''' La presentación recibe la estructura de la ventana principal y abre en ella el archivo
        ''' .str de la línea de órdenes (FPresentacion, NoCargarFormularioPrincipal = False).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = New Global.STR.FPresentacion With {.Estr = New Global.STR.ClEstructura}
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.FMain
            Dim Presentacion = TryCast(Me.SplashScreen, Global.STR.FPresentacion)
            If Presentacion IsNot Nothing Then My.Forms.FMain.Estruct = Presentacion.Estr
        End Sub
    End Class
End Namespace
