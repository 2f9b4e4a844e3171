
' Registro de la aplicación (Logs, FLog, FLogCfg, FLogRegistro) sobre SQLite y MariaDB
Public Class LogsTests

    Public Sub New()
        FijarCultura()
    End Sub

    Private Shared Function LogNuevo(db As MITEVEX.__DB) As Logs
        Dim log As New Logs(db)
        db.EjecutarSql("DROP TABLE IF EXISTS G_LOG")
        db.EjecutarSql("DROP TABLE IF EXISTS G_LOG_CFG")
        Return log
    End Function

    Private Shared Sub RegistrarYRecortar(db As MITEVEX.__DB)
        Dim log As Logs = LogNuevo(db)
        Using d As New Dialogos
            ' La primera inserción falla sin tablas: Registrar las crea y repite
            Assert.True(log.ComprobarEstructura())
            Assert.True(log.Registrar("ARTICULO", "A1", "ALTA", "ANA", "primera"))
            Assert.True(log.Registrar("ARTICULO", "A2", "BAJA", "LUIS", "segunda"))
            Dim dt As DataTable = db.DataTable("SELECT ELEMENTO,ID,ACCION,USUARIO,OBSERVACION FROM G_LOG ORDER BY CODIGO")
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal("LUIS", dt.Rows(1)("USUARIO").ToString)

            ' Recortar: la primera lectura de la configuración guarda 90 días y 10000 registros
            Dim borrados As Integer = -1
            log.RecortarLog(borrados)
            ' Con la configuración ya grabada (mínimo 5000 registros), los dos recientes se quedan
            Assert.True(log.RecortarLog(borrados))
            Assert.Equal(0, borrados)
            Assert.Equal(2, db.DataTable("SELECT CODIGO FROM G_LOG").Rows.Count)
            Assert.Equal("", d.Errores)
        End Using
    End Sub

    <Fact>
    Public Sub SQLite_RegistraYRecorta()
        RegistrarYRecortar(SQLite("log"))
    End Sub

    <Fact>
    Public Sub MariaDB_RegistraYRecorta()
        RegistrarYRecortar(MariaDB())
    End Sub

    ' La ventana del registro: lista y filtra, ve una entrada, configura el recorte, imprime y copia
    <Fact>
    Public Sub SQLite_VentanaListaFiltraConfiguraYVeRegistro()
        Dim db As MITEVEX.__DB = SQLite("flog")
        Dim log As Logs = LogNuevo(db)
        log.Registrar("ARTICULO", "A1", "ALTA", "ANA", "primera")
        log.Registrar("PEDIDO", "P7", "BAJA", "LUIS", "segunda")
        Dim visto As String = "", filas As New List(Of Integer), elemento As String = "", copiado As String = ""
        Using d As New Dialogos(Function(v)
                                    Select Case v.GetType.Name
                                        Case "FLogRegistro"
                                            visto = String.Join("|", {"TElemento", "TId", "TUsuario", "TObservacion"}.Select(Function(n) Dialogos.Ctl(v, n).Text))
                                        Case "FLogCfg"
                                            Dialogos.Ctl(v, "TDias").Text = "120"
                                            Dialogos.Ctl(v, "TNumeroRegistros").Text = "20000"
                                            Dialogos.Pulsar(v, "TSB_Aceptar")
                                            Return True
                                        Case "FLog"
                                            Dim g As DataGridView = CObj(Dialogos.Ctl(v, "StrGr")).StrGr
                                            Dialogos.Pulsar(v, "TSB_Lista")
                                            filas.Add(g.RowCount)
                                            ' Orden por fecha descendente y filtro por usuario
                                            Dialogos.Ctl(v, "TUsuario").Text = "ANA"
                                            Dialogos.Pulsar(v, "TSB_Lista")
                                            filas.Add(g.RowCount)
                                            elemento = g.Item(2, 0).Value.ToString
                                            g.CurrentCell = g.Item(0, 0)
                                            Dialogos.Pulsar(v, "TSB_Editar")
                                            Dialogos.Pulsar(v, "TSB_Configuracion")
                                            Dialogos.Pulsar(v, "TSB_Imprimir")
                                            Dialogos.Pulsar(v, "TSB_Copiar")
                                            copiado = Clipboard.GetText
                                            Dialogos.Pulsar(v, "TSB_Cerrar")
                                            Return True
                                    End Select
                                    Return False
                                End Function)
            Assert.True(log.PantallaLogs())
            Assert.True(d.Errores = "", d.Errores)
        End Using
        Assert.Equal({2, 1}, filas.ToArray)
        Assert.Equal("ARTICULO", elemento)
        Assert.Equal("ARTICULO|A1|ANA|primera", visto)
        Dim cfg As Object() = db.DimeValorCampos("SELECT DIAS,NUM_REGISTROS FROM G_LOG_CFG WHERE CODIGO='1'")
        Assert.Equal(120, CInt(cfg(0)))
        Assert.Equal(20000, CInt(cfg(1)))
        Assert.Contains("ARTICULO", copiado)
    End Sub

    ' Sobre el servicio web (su sustituto stubs/WsStr, en este proceso) con una base nueva: el registro crea
    ' sus tablas con el SQL de SQL Server; la lista enseña la fecha, filtra por fecha, Editar abre la entrada
    ' y el recorte lee la configuración (la primera lectura la graba) y pide los últimos con TOP(n); un Id de
    ' ocho cifras que no es fecha se guarda como se envió
    <Fact>
    Public Sub StrWS_VentanaVeRegistro()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "pelvara_logws.sqlite")
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start() : Dim puerto As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
        Dim servidor As New WsStr.ServidorSoap(New WsStr.WS_StrDatos(archivo), puerto)
        servidor.Iniciar()
        Task.Run(AddressOf servidor.Atender)
        Dim ajustes = GetType(EVROLIN.__DB).Assembly.GetType("EVROLIN.My.MySettings").GetProperty("Default").GetValue(Nothing)
        ajustes.Item("StrLib_WS_STR_WS_StrDatos") = servidor.Direccion
        Dim db As New MITEVEX.__DB(MITEVEX.__DB.TiposConexion.StrWS, "Database=pruebas")
        Dim log As New Logs(db)
        Assert.True(log.Registrar("PEDIDO", "87654321", "BAJA", "LUIS", "segunda"))
        Dim visto As String = "", fecha As Object = Nothing, filas As New List(Of Integer)
        Using d As New Dialogos(Function(v)
                                    If v.GetType.Name = "FLogRegistro" Then visto = Dialogos.Ctl(v, "TId").Text & "|" & Dialogos.Ctl(v, "TUsuario").Text
                                    If v.GetType.Name <> "FLog" Then Return False
                                    Dialogos.Pulsar(v, "TSB_Lista")
                                    Dim g As DataGridView = CObj(Dialogos.Ctl(v, "StrGr")).StrGr
                                    fecha = g.Item(1, 0).Value
                                    g.CurrentCell = g.Item(0, 0)
                                    Dialogos.Pulsar(v, "TSB_Editar")
                                    ' Desde hoy sale la entrada; desde mañana, ninguna
                                    For Each desde As Date In {Today, Today.AddDays(1)}
                                        Dialogos.Ctl(v, "TFechaDesde").Text = desde.ToShortDateString
                                        Dialogos.Pulsar(v, "TSB_Lista")
                                        filas.Add(g.RowCount)
                                    Next
                                    Dialogos.Pulsar(v, "TSB_Cerrar")
                                    Return True
                                End Function)
            Assert.True(log.PantallaLogs())
            Assert.True(d.Errores = "", d.Errores)
            ' Borrar log antiguo: con la entrada reciente no se borra nada
            Dim borrados As Integer = -1
            Assert.True(log.RecortarLog(borrados))
            Assert.Equal(0, borrados)
        End Using
        Assert.Equal("87654321|LUIS", visto)
        Assert.IsType(Of Date)(fecha)
        Assert.Equal({1, 0}, filas.ToArray)
    End Sub

    ' Configuración en una base nueva: la pantalla enseña lo que guarda la primera lectura, y F3 lo vuelve a grabar
    <Fact>
    Public Sub SQLite_ConfiguracionNuevaMuestraLoGuardado()
        Dim db As MITEVEX.__DB = SQLite("logcfg")
        Dim log As Logs = LogNuevo(db)
        log.ComprobarEstructura()
        Dim visto As String = ""
        Using d As New Dialogos(Function(v)
                                    If v.GetType.Name <> "FLogCfg" Then Return False
                                    visto = Dialogos.Ctl(v, "TDias").Text & "|" & Dialogos.Ctl(v, "TNumeroRegistros").Text
                                    Dialogos.Tecla(v, "FLogCfg_KeyDown", Keys.F3)
                                    Return True
                                End Function)
            Assert.True(log.PantallaConfiguracion())
        End Using
        Assert.Equal("90|10000", visto)
        Assert.Equal(10000, CInt(db.DimeValorCampos("SELECT NUM_REGISTROS FROM G_LOG_CFG WHERE CODIGO='1'")(0)))
    End Sub

    ' Recorte: más registros recientes que el límite borra los anteriores a la fecha; si no, se quedan
    ' los últimos NUM_REGISTROS por CODIGO (LIMIT en SQLite y MariaDB en vez de TOP)
    <Fact>
    Public Sub SQLite_RecortarPorFechaOPorNumero()
        Dim db As MITEVEX.__DB = SQLite("recorte")
        Dim log As Logs = LogNuevo(db)
        log.ComprobarEstructura()
        Dim antigua As String = db.SQL.A_Fecha(Now.AddDays(-200), True)
        Dim reciente As String = db.SQL.A_Fecha(Now, True)
        Dim Insertar = Sub(n As Integer, fecha As String)
                           db.EjecutarSql("WITH RECURSIVE c(x) AS (SELECT 1 UNION ALL SELECT x+1 FROM c WHERE x<" & n & ") " &
                                          "INSERT INTO G_LOG (FECHA,ELEMENTO) SELECT " & fecha & ",'X' FROM c")
                       End Sub
        Dim borrados As Integer
        Using d As New Dialogos
            ' Con el registro vacío no hay nada que recortar (la configuración queda grabada)
            Assert.False(log.RecortarLog(borrados))
            ' Se guardan al menos 5000 registros aunque la configuración diga menos
            db.EjecutarSql("UPDATE G_LOG_CFG SET NUM_REGISTROS=100")
            ' 10 antiguos y 4995 recientes: se quedan los 5000 últimos por CODIGO
            Insertar(10, antigua)
            Insertar(4995, reciente)
            Assert.True(log.RecortarLog(borrados))
            Assert.Equal(5, borrados)
            Assert.Equal(5000, CInt(db.DimeValorCampos("SELECT COUNT(*) FROM G_LOG")(0)))

            ' 6 recientes más (5001 > 5000): se borran todos los anteriores a 90 días
            Insertar(6, reciente)
            Assert.True(log.RecortarLog(borrados))
            Assert.Equal(5, borrados)
            Assert.Equal(5001, CInt(db.DimeValorCampos("SELECT COUNT(*) FROM G_LOG")(0)))
            Assert.Equal("", d.Errores)
        End Using
    End Sub

End Class
