' Ejemplo de PelvaRa: abre la pantalla que se pide en la línea de órdenes.
'   PelvaRa.Ejemplo.exe Log                 registro de la aplicación (G_LOG): lista, filtros, recorte, configuración
'   PelvaRa.Ejemplo.exe LogCfg              configuración del recorte del registro
'   PelvaRa.Ejemplo.exe Usuario [tabla]     pedir usuario y contraseña, comprobados en la tabla de usuarios (C_USUARIOS)
'   PelvaRa.Ejemplo.exe Diccionario         diccionario de datos en ZA_TABLAS / ZA_VISTAS / ZA_COLUMNAS
'   PelvaRa.Ejemplo.exe Vinculo [documento] vincular un archivo o una carpeta a un documento (G_VINCULOS)
'   PelvaRa.Ejemplo.exe Conversion          conversor ASCII / decimal / hexadecimal
'   PelvaRa.Ejemplo.exe Email [para]        enviar un correo (servidor SMTP de Smtp.ini; varios destinatarios separados por ";")
' Las conexiones que se eligen son las del App.config (la MariaDB de .ci/run y un archivo SQLite).
Module Ejemplo
    Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Dim pantalla As String = If(args.Length > 0, args(0).ToUpper, "")
        Dim argumento As String = If(args.Length > 1, args(1), "")
        Select Case pantalla
            Case "LOG", "LOGCFG"
                Dim db As MITEVEX.__DB = Conexion()
                If db Is Nothing Then Return
                Dim log As New Logs(db)
                log.ComprobarEstructura()
                If pantalla = "LOG" Then log.PantallaLogs() Else log.PantallaConfiguracion()
            Case "USUARIO"
                Dim db As MITEVEX.__DB = Conexion()
                If db Is Nothing Then Return
                Dim u As New Usuario
                u.IniciarVariables(db, "PelvaRa.Ejemplo", "Ejemplo de PelvaRa", "PelvaRa.Ejemplo.exe", "",
                                   If(argumento = "", "C_USUARIOS", argumento), "USUARIO", "PASSWORD", "NOMBRE", "ADMIN", True, "PIN")
                MsgBox(If(u.PantallaPreguntarUsuario(), "Usuario " & u.u & " correcto", "Usuario o contraseña incorrectos"))
            Case "DICCIONARIO"
                Dim db As MITEVEX.__DB = Conexion()
                If db Is Nothing Then Return
                Datos.DB.DiccionarioOld.ComprobarTablasDiccionario(db)
                Datos.DB.DiccionarioOld.W_MostrarPantalla(db)
            Case "VINCULO"
                Dim db As MITEVEX.__DB = Conexion()
                If db Is Nothing Then Return
                Dim f As New FVinculo
                f.z_Vinculo = New Vinculos(db, If(argumento = "", "DOCUMENTO", argumento), "1")
                f.ShowDialog()
            Case "CONVERSION"
                Dim f As New FConversionValores
                f.ShowDialog()
            Case "EMAIL"
                MITEVEX.Util.FormEnviarEmail(Para:=argumento)
            Case Else
                MsgBox("Uso: PelvaRa.Ejemplo.exe Log | LogCfg | Usuario [tabla] | Diccionario | Vinculo [documento] | Conversion | Email [para]")
        End Select
    End Sub

    ' La conexión elegida entre las del App.config
    Private Function Conexion() As MITEVEX.__DB
        Dim db As New MITEVEX.__DB(MITEVEX.__DB.TiposConexion.SinDefinir, "")
        Dim nombre As String = ""
        If db.WPantalla_SeleccionarConexion(False, nombre) Then
            db.CnxNombre = nombre
            Return db
        End If
        Return Nothing
    End Function
End Module
