' Ejemplo de MITEVEX: abre la pantalla que se pide en la línea de órdenes.
'   MITEVEX.Ejemplo.exe VisorPdf <archivo.pdf>     visor de PDF con sus cintas de edición de páginas, texto y firma
'   MITEVEX.Ejemplo.exe ExtraerPaginas [archivo]   separar un PDF en un archivo por página, con nombres leídos en la página
'   MITEVEX.Ejemplo.exe Diccionario [archivo]      editor del diccionario de datos, sobre la conexión elegida
'   MITEVEX.Ejemplo.exe Ean                        dígito de control de los códigos EAN-13
'   MITEVEX.Ejemplo.exe TerminalServer             sesiones y procesos del servidor de terminales
'   MITEVEX.Ejemplo.exe Links                      enlaces guardados en la base de la conexión elegida
'   MITEVEX.Ejemplo.exe Conexion                   conexiones guardadas junto al programa (DbCon.ini o StrSchemaCnn.cfg)
'   MITEVEX.Ejemplo.exe Datos [SQL]                ver y editar una consulta de la conexión elegida
' Las conexiones que se eligen son las del App.config (la MariaDB de .ci/run y un archivo SQLite).
Module Ejemplo
    Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Dim pantalla As String = If(args.Length > 0, args(0).ToUpper, "")
        Dim argumento As String = If(args.Length > 1, args(1), "")
        Select Case pantalla
            Case "VISORPDF"
                Dim visor As New __AppVisorPDF(argumento, __AppVisorPDF.Acciones.Ninguna)
                Application.Run(visor.Formulario)
            Case "EXTRAERPAGINAS"
                __PdfProcessor.__WinPantallaExtraerPaginas(argumento)
            Case "DICCIONARIO"
                Dim db As __DB = Conexion()
                If db Is Nothing Then Return
                Dim dic As New __Diccionario
                If argumento <> "" Then dic.Leer(argumento)
                dic.W_Mostrar(Nothing, db)
            Case "EAN"
                Util.WinPantallaCodigosEan()
            Case "TERMINALSERVER"
                Sistema.__TerminalServer.__WinPantalla()
            Case "LINKS"
                Dim db As __DB = Conexion()
                If db Is Nothing Then Return
                Dim links As New __Links(db)
                links.ComprobarEstructura()
                links.PantallaLista()
            Case "CONEXION"
                Dim db As __DB = __DB.__WPantalla_SeleccionarCnx()
                Try
                    If db IsNot Nothing AndAlso db.Conectar() Then Util.DarMensaje("Conectado a " & db.CnxNombre & ": " & db.Info.Database)
                Catch ex As Exception
                    Util.MostrarError(ex, db.CnxNombre)
                End Try
            Case "DATOS"
                Dim db As __DB = Conexion()
                If db Is Nothing Then Return
                Dim sql As String = argumento
                If sql = "" AndAlso Not Util.StrInputBox("Instrucción SQL", sql) Then Return
                Dim f As New FGrDatos
                f.MostrarLista(db, sql, sql, False, True)
            Case Else
                MsgBox("Uso: MITEVEX.Ejemplo.exe VisorPdf <archivo> | ExtraerPaginas [archivo] | Diccionario [archivo] | Ean | TerminalServer | Links | Conexion | Datos [SQL]")
        End Select
    End Sub

    ' La conexión elegida entre las del App.config
    Private Function Conexion() As __DB
        Dim db As New __DB(__DB.TiposConexion.SinDefinir, "")
        Dim nombre As String = ""
        If db.WPantalla_SeleccionarConexion(False, nombre) Then
            db.CnxNombre = nombre
            Return db
        End If
        Return Nothing
    End Function
End Module
