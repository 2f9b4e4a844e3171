Imports System.Globalization
Imports System.Threading

' Pruebas de la capa de datos __DB sobre SQLite y sobre MariaDB (127.0.0.1, base strtest, usuario str/str que crea .ci/run)
Public Class DBTests

    ' Cultura fijada (es-ES, como en Windows en español): el separador decimal queda fijo para todo el proceso la primera vez que se lee
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
    End Sub

    Private Shared Sub CicloCompleto(db As __DB, crear As String)
        Assert.True(db.Conectar())
        db.EjecutarSql("DROP TABLE IF EXISTS ART_PRUEBA")
        db.EjecutarSql(crear)

        ' NuevoRegistro con campo autonumérico devuelve el id nuevo
        Dim id1 As Integer = db.NuevoRegistro("ART_PRUEBA", "ID", {"COD", "PRECIO"}, New Object() {"A1", 2.5})
        Dim id2 As Integer = db.NuevoRegistro("ART_PRUEBA", "ID", {"COD", "PRECIO"}, New Object() {"B2", 4})
        Assert.True(id1 > 0)
        Assert.Equal(id1 + 1, id2)

        ' Lectura con DataTable y DimeValorCampo
        Dim dt As DataTable = db.DataTable("SELECT ID, COD, PRECIO FROM ART_PRUEBA ORDER BY ID")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("A1", dt.Rows(0)("COD").ToString)
        Assert.Equal(2.5, CDbl(dt.Rows(0)("PRECIO")))
        Assert.Equal("B2", db.DimeValorCampo("SELECT COD FROM ART_PRUEBA WHERE ID=" & id2))

        ' Una instrucción errónea lanza la excepción con la instrucción en HelpLink
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() db.EjecutarSql("UPDATE NO_EXISTE SET X=1"))
        Assert.Contains("NO_EXISTE", ex.HelpLink)

        db.EjecutarSql("DROP TABLE ART_PRUEBA")
    End Sub

    <Fact>
    Public Sub SQLite_ConectaCreaInsertaYLee()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "evrolin_prueba.sqlite")
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        Dim db As New __DB(__DB.TiposConexion.SQLite, "Data Source=" & archivo)
        CicloCompleto(db, "CREATE TABLE ART_PRUEBA (ID INTEGER PRIMARY KEY AUTOINCREMENT, COD VARCHAR(10), PRECIO DOUBLE)")
    End Sub

    <Fact>
    Public Sub MariaDB_ConectaCreaInsertaYLee()
        Dim db As New __DB(__DB.TiposConexion.MySql, "Server=127.0.0.1;Port=3306;Database=strtest;Uid=str;Pwd=str;SslMode=None")
        CicloCompleto(db, "CREATE TABLE ART_PRUEBA (ID INT AUTO_INCREMENT PRIMARY KEY, COD VARCHAR(10), PRECIO DOUBLE)")
    End Sub

End Class
