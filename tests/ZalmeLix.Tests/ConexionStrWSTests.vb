Imports System.Globalization
Imports System.Threading

' La conexión StrWS de __DB (TiposConexion 6): conecta, escribe y lee a través del servicio web STR, aquí su
' sustituto (stubs/WsStr), que ejecuta el SQL sobre su base SQLite local.
Public Class ConexionStrWSTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        Assert.StartsWith("http://127.0.0.1:", ServicioPrueba.Direccion)
    End Sub

    <Fact>
    Public Sub DB_StrWS_ConectaEscribeYLeeAtravesDelServicio()
        Dim db As New EVROLIN.__DB(EVROLIN.__DB.TiposConexion.StrWS, "Database=pruebas")
        Assert.Equal(EVROLIN.__DB.TiposConexion.StrWS, EVROLIN.__DB.__DimeTipoConexion(6))
        Assert.True(db.Conectar())
        db.EjecutarSql("DROP TABLE IF EXISTS ART_WS")
        db.EjecutarSql("CREATE TABLE ART_WS (ID INTEGER PRIMARY KEY AUTOINCREMENT, COD VARCHAR(10), PRECIO DOUBLE)")
        Assert.Equal(1, db.EjecutarSql("INSERT INTO ART_WS (COD, PRECIO) VALUES ('A1', 2.5)"))
        Assert.Equal(1, db.EjecutarSql("INSERT INTO ART_WS (COD, PRECIO) VALUES ('B2', 4)"))
        Assert.Equal(1, db.EjecutarSql("UPDATE ART_WS SET PRECIO = 5 WHERE COD = 'B2'"))
        '
        Dim dt As DataTable = db.DataTable("SELECT COD, PRECIO FROM ART_WS ORDER BY ID")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("A1", dt.Rows(0)("COD").ToString)
        Assert.Equal(2.5, CDbl(dt.Rows(0)("PRECIO")))
        Assert.Equal(5.0, CDbl(dt.Rows(1)("PRECIO")))
        Assert.Equal("B2", db.DimeValorCampo("SELECT COD FROM ART_WS WHERE PRECIO = 5"))
        '
        ' El error del servidor vuelve como excepción con su texto
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() db.EjecutarSql("UPDATE NO_EXISTE SET X = 1"))
        Assert.Contains("NO_EXISTE", ex.Message)
    End Sub

End Class
