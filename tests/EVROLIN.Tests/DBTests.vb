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

    ' Las dos bases para los trabajos con tablas: un SQLite nuevo y la MariaDB
    Private Shared Iterator Function Ambas() As IEnumerable(Of __DB)
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "evrolin_" & Guid.NewGuid.ToString("N") & ".sqlite")
        Yield New __DB(__DB.TiposConexion.SQLite, "Data Source=" & archivo)
        Yield New __DB(__DB.TiposConexion.MySql, "Server=127.0.0.1;Port=3306;Database=strtest;Uid=str;Pwd=str;SslMode=None")
    End Function

    Private Shared Sub CrearTablas(db As __DB, campos As String, ParamArray tablas() As String)
        For Each t In tablas
            db.EjecutarSql("DROP TABLE IF EXISTS " & t)
            db.EjecutarSql("CREATE TABLE " & t & " (" & campos & ")")
        Next
    End Sub

    Private Shared Function Filas(db As __DB, sql As String) As String
        Dim l As New List(Of String)
        For Each r As DataRow In db.DataTable(sql).Rows
            l.Add(String.Join("=", r.ItemArray.Select(Function(v) v.ToString)))
        Next
        Return String.Join("|", l)
    End Function

    ' Renumerar las líneas de un documento que empiezan en cero: cada línea toma su número, sin repetidos
    <Fact>
    Public Sub RenumeraLineasTabla_LineasDesdeCero()
        For Each db In Ambas()
            CrearTablas(db, "DOC VARCHAR(10), LINEA INT, TEXTO VARCHAR(10)", "EVR_LINEAS")
            db.EjecutarSql("INSERT INTO EVR_LINEAS (DOC, LINEA, TEXTO) VALUES ('P1', 0, 'a'), ('P1', 1, 'b'), ('P1', 2, 'c')")
            db.RenumeraLineasTabla("EVR_LINEAS", "DOC", "LINEA", "P1")
            Assert.Equal("a=1|b=2|c=3", Filas(db, "SELECT TEXTO, LINEA FROM EVR_LINEAS ORDER BY TEXTO"))
            db.EjecutarSql("DROP TABLE EVR_LINEAS")
        Next
    End Sub

    ' Dar formato a los precios de una tabla de clave numérica con la coma decimal (es-ES): el precio conserva sus decimales
    <Fact>
    Public Sub AplicarFormatoAValoresDeCampo_ClaveNumerica()
        For Each db In Ambas()
            CrearTablas(db, "ID INT, PRECIO DOUBLE", "EVR_FORMATO")
            db.EjecutarSql("INSERT INTO EVR_FORMATO (ID, PRECIO) VALUES (1, 2.456)")
            Assert.Equal(1, db.AplicarFormatoAValoresDeCampo("EVR_FORMATO", "PRECIO", "ID", "", "0.00"))
            Assert.Equal(2.46, CDbl(db.DimeValorCampo("SELECT PRECIO FROM EVR_FORMATO WHERE ID=1")))
            db.EjecutarSql("DROP TABLE EVR_FORMATO")
        Next
    End Sub

    ' Traspasar un documento (cabecera y líneas) al histórico diciendo los campos de destino: pasan las dos tablas
    <Fact>
    Public Sub TraspasarAOtraTabla_CabeceraYLineasConSusCampos()
        For Each db In Ambas()
            CrearTablas(db, "DOC VARCHAR(10), TEXTO VARCHAR(10)", "EVR_CAB", "EVR_LIN", "EVR_CAB_H", "EVR_LIN_H")
            db.EjecutarSql("INSERT INTO EVR_CAB (DOC, TEXTO) VALUES ('P1', 'cabecera')")
            db.EjecutarSql("INSERT INTO EVR_LIN (DOC, TEXTO) VALUES ('P1', 'linea')")
            Assert.True(db.TraspasarAOtraTabla("EVR_CAB" & vbTab & "EVR_LIN", "EVR_CAB_H" & vbTab & "EVR_LIN_H", "DOC='P1'", "DOC,TEXTO", "DOC,TEXTO", True))
            Assert.Equal("P1=cabecera", Filas(db, "SELECT DOC, TEXTO FROM EVR_CAB_H"))
            Assert.Equal("P1=linea", Filas(db, "SELECT DOC, TEXTO FROM EVR_LIN_H"))
            Assert.Equal("", Filas(db, "SELECT DOC FROM EVR_CAB UNION SELECT DOC FROM EVR_LIN"))
            For Each t In {"EVR_CAB", "EVR_LIN", "EVR_CAB_H", "EVR_LIN_H"}
                db.EjecutarSql("DROP TABLE " & t)
            Next
        Next
    End Sub

    ' Clonar registros con un valor prefijado: la copia lleva el texto tal cual se dio
    <Fact>
    Public Sub ClonarRegistros_ConValorPrefijado()
        For Each db In Ambas()
            CrearTablas(db, "COD VARCHAR(10), NOMBRE VARCHAR(20)", "EVR_CLON", "EVR_CLON_D")
            db.EjecutarSql("INSERT INTO EVR_CLON (COD, NOMBRE) VALUES ('A1', 'Tornillo')")
            Assert.Equal(1, db.ClonarRegistros("EVR_CLON", "EVR_CLON_D", "COD='A1'", "NOMBRE" & vbTab & "Tuerca"))
            Assert.Equal("A1=Tuerca", Filas(db, "SELECT COD, NOMBRE FROM EVR_CLON_D"))
            db.EjecutarSql("DROP TABLE EVR_CLON")
            db.EjecutarSql("DROP TABLE EVR_CLON_D")
        Next
    End Sub

    ' Añadir una condición a una consulta cuyo filtro lleva un OR: sólo salen las filas que cumplen las dos
    <Fact>
    Public Sub ColocaCondicion_FiltroConOR()
        For Each db In Ambas()
            CrearTablas(db, "COD VARCHAR(10), PRECIO DOUBLE", "EVR_ART")
            db.EjecutarSql("INSERT INTO EVR_ART (COD, PRECIO) VALUES ('A1', 2.5), ('B2', 4), ('C3', 5)")
            Dim sql As String = __DB.__SQL.__Select_ColocaCondicion("SELECT COD FROM EVR_ART WHERE COD='A1' OR COD='B2' ORDER BY COD", "PRECIO>3")
            Assert.Equal("B2", Filas(db, sql))
            db.EjecutarSql("DROP TABLE EVR_ART")
        Next
    End Sub

    ' Exportar el esquema de una base SQLite e importarlo en otra: la tabla sin clave se crea, con sus columnas en orden
    <Fact>
    Public Sub SCH_ImportarSchema_TablaSinClave()
        Dim archivos = {"a", "b", "xml"}.Select(Function(x) IO.Path.Combine(IO.Path.GetTempPath(), "evrolin_sch_" & Guid.NewGuid.ToString("N") & "." & x)).ToArray
        Dim origen As New __DB(__DB.TiposConexion.SQLite, "Data Source=" & archivos(0))
        Dim destino As New __DB(__DB.TiposConexion.SQLite, "Data Source=" & archivos(1))
        origen.EjecutarSql("CREATE TABLE EVR_SIN_CLAVE (C1 INT, C2 INT, C3 INT, C4 INT, C5 INT, C6 INT, C7 INT, C8 INT, C9 INT, C10 INT, C11 VARCHAR(10))")
        destino.EjecutarSql("CREATE TABLE EVR_OTRA (X INT)")
        Assert.True(origen.Info.SCH_GenerarSchema(archivos(2)))
        Assert.True(destino.Info.SCH_ImportarSchema(archivos(2)))
        Dim dt = destino.DataTable("SELECT * FROM EVR_SIN_CLAVE")
        Assert.Equal("C1,C2,C3,C4,C5,C6,C7,C8,C9,C10,C11", String.Join(",", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
    End Sub

    ' Esquema XML de las tablas cuyo nombre lleva el filtro: sale la tabla que lo lleva y no las demás
    <Fact>
    Public Sub XML_GeneraSchemaTablas_SoloLasTablasDelFiltro()
        Dim db As New __DB(__DB.TiposConexion.SQLite, "Data Source=" & IO.Path.Combine(IO.Path.GetTempPath(), "evrolin_" & Guid.NewGuid.ToString("N") & ".sqlite"))
        CrearTablas(db, "COD VARCHAR(10)", "EVR_CLIENTES", "EVR_PEDIDOS")
        Dim esquema As String = db.XML_GeneraSchemaTablas("cli")
        Assert.Contains("EVR_CLIENTES", esquema)
        Assert.DoesNotContain("EVR_PEDIDOS", esquema)
    End Sub

End Class
