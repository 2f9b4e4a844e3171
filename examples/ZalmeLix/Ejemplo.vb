' Ejemplo de ZalmeLix: abre la ventana que se pide en la línea de órdenes.
'   ZalmeLix.Ejemplo.exe FAcceso            pantalla de acceso al gestor de licencias (CIF y contraseña)
'   ZalmeLix.Ejemplo.exe FLicencias [CIF]   gestor de licencias del usuario CIF
' El servicio web STR es su sustituto (stubs/WsStr), en la dirección que da App.config
' (http://127.0.0.1:8731/ws/ws_strDatos.asmx, el puerto por defecto del sustituto); rechaza toda petición de
' licencias.
Module Ejemplo
    Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Dim ventana As String = If(args.Length > 0, args(0).ToUpper, "")
        Select Case ventana
            Case "FACCESO"
                Application.Run(New FAcceso)
            Case "FLICENCIAS"
                Dim frm As New FLicencias(New EVROLIN.WS_STR.WS_StrDatos)
                frm._Cif = If(args.Length > 1, args(1), "")
                Application.Run(frm)
            Case Else
                MsgBox("Uso: ZalmeLix.Ejemplo.exe FAcceso | FLicencias [CIF]")
        End Select
    End Sub
End Module
