' El usuario mueve datos entre conexiones (copiar un registro, sincronizar por campos clave, traspaso con su registro,
' importar DataSet, DataTable o XML) y las plantillas SQL de ReemplazaInstruccionesSql
Public Class MoverDatosTests

    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    Private Shared Function Codigos(db As __DB, tabla As String) As String
        Return String.Join("|", db.DataTable("SELECT COD, NOMBRE FROM " & tabla & " ORDER BY COD").AsEnumerable.Select(Function(r) r(0).ToString & "=" & r(1).ToString))
    End Function

    ' Un registro de MariaDB pasa a SQLite (y se borra del origen)
    <Fact>
    Public Sub CopiarRegistro_AOtraConexion()
        Dim origen = Bases.MariaDB(), destino = Bases.SQLite()
        Bases.LlenarArticulos(origen, "ART_OR")
        Bases.CrearArticulos(destino, "ART_DE")
        Dim dr = origen.DimeDataRow("SELECT COD, NOMBRE, PRECIO FROM ART_OR WHERE COD='B2'")
        Assert.True(origen.CopiarRegistro(destino, "ART_OR", "ART_DE", dr, True, True, "COD"))
        Assert.Equal("B2=Tuerca", Codigos(destino, "ART_DE"))
        Assert.Equal("A1=Tornillo|C3=Arandela", Codigos(origen, "ART_OR"))
    End Sub

    ' Sincronizar por la clave COD: lo que falta se crea, lo distinto se cambia, lo que sobra se borra
    <Fact>
    Public Sub SincronizarTablas_PorCamposClave()
        Dim origen = Bases.MariaDB(), destino = Bases.SQLite()
        Bases.LlenarArticulos(origen, "ART_OR")
        Bases.CrearArticulos(destino, "ART_DE")
        destino.EjecutarSql("INSERT INTO ART_DE (COD, NOMBRE, PRECIO) VALUES ('A1', 'Viejo', 9)")
        destino.EjecutarSql("INSERT INTO ART_DE (COD, NOMBRE, PRECIO) VALUES ('B1', 'Sobra', 9)")
        __DB.__SincronizarTablas(origen, destino, "ART_OR", "ART_DE", "COD", "COD,NOMBRE,PRECIO", "", __DB.OperacionesSincronizarDatosExistentes.Borrar)
        Assert.Equal("A1=Tornillo|B2=Tuerca|C3=Arandela", Codigos(destino, "ART_DE"))
        ' Con Copiar, lo que sólo está en el destino pasa al origen
        destino.EjecutarSql("INSERT INTO ART_DE (COD, NOMBRE, PRECIO) VALUES ('B1', 'Nuevo', 9)")
        __DB.__SincronizarTablas(origen, destino, "ART_OR", "ART_DE", "COD", "COD,NOMBRE,PRECIO", "", __DB.OperacionesSincronizarDatosExistentes.Copiar)
        Assert.Equal("A1=Tornillo|B1=Nuevo|B2=Tuerca|C3=Arandela", Codigos(origen, "ART_OR"))
        Assert.Equal(Codigos(origen, "ART_OR"), Codigos(destino, "ART_DE"))
        ' Sin campos clave no se sincroniza
        Assert.Contains("CAMPOS CLAVE", Assert.ThrowsAny(Of Exception)(Function() __DB.__SincronizarTablas(origen, destino, "ART_OR", "ART_DE", " ")).Message)
    End Sub

    ' Traspaso masivo de SQLite a MariaDB con transacción y registro de fallos
    <Fact>
    Public Sub TraspasarDatos_ConSuRegistro()
        Dim origen = Bases.SQLite(), destino = Bases.MariaDB()
        Bases.LlenarArticulos(origen, "ART_OR")
        Bases.CrearArticulos(destino, "ART_DE")
        Dim n = origen.TraspasarDatos("COD,NOMBRE,PRECIO", "ART_OR", "PRECIO>1", "ART_DE", False, "", destino, False, True, "", Nothing, False, True, True)
        Assert.Equal(2, n)
        Assert.Equal("A1=Tornillo|B2=Tuerca", Codigos(destino, "ART_DE"))
        ' Borrando el origen (hace falta decir su clave)
        Assert.Equal(1, origen.TraspasarDatos("COD,NOMBRE,PRECIO", "ART_OR", "COD='C3'", "ART_DE", True, "COD", destino))
        Assert.Equal("A1=Tornillo|B2=Tuerca", Codigos(origen, "ART_OR"))
        Assert.Equal("A1=Tornillo|B2=Tuerca|C3=Arandela", Codigos(destino, "ART_DE"))
        ' Con transacción global, los registros que fallan (COD repetido) deshacen todo el traspaso, salen en el registro y
        ' el traspaso acaba con su error
        destino.EjecutarSql("CREATE UNIQUE INDEX ART_DE_COD ON ART_DE (COD)")
        origen.EjecutarSql("INSERT INTO ART_OR (COD, NOMBRE, PRECIO) VALUES ('D4', 'Clavo', 0.5)")
        Dim registro As String = ""
        Dialogos.AlAbrir(Of FListaMensajes)(Sub(f)
                                                registro = String.Join(vbLf, f.Lista.Items.Cast(Of Object))
                                                f.Close()
                                            End Sub)
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() origen.TraspasarDatos("COD,NOMBRE,PRECIO", "ART_OR", "", "ART_DE", False, "", destino, False, True, "", Nothing, False, True, True))
        Assert.StartsWith("Fallo el traspaso de 2 registros", ex.Message)
        Assert.Contains("Fallo el traspaso de 2 registros", registro)
        Assert.Equal("A1=Tornillo|B2=Tuerca|C3=Arandela", Codigos(destino, "ART_DE"))
    End Sub

    ' Importar un DataTable, un DataSet y un XML (con su esquema) en las tablas de su nombre
    <Fact>
    Public Sub Importar_DataTableDataSetYXml()
        For Each db In Bases.Ambas
            Bases.CrearArticulos(db, "ART_IM")
            Dim dt As New DataTable("ART_IM")
            dt.Columns.Add("COD") : dt.Columns.Add("NOMBRE") : dt.Columns.Add("PRECIO", GetType(Double))
            dt.Rows.Add("A1", "Tornillo", 2.5)
            Assert.True(db.DataTableImportarDatos(dt))
            Dim ds As New DataSet
            Dim dt2 = dt.Clone : dt2.Rows.Add("B2", "Tuerca", 4)
            ds.Tables.Add(dt2)
            Assert.True(db.DataSetImportarDatos(ds))
            Dim dt3 = dt.Clone : dt3.Rows.Add("C3", "Arandela", 1.25)
            Dim ds3 As New DataSet("Datos") : ds3.Tables.Add(dt3)
            Assert.True(db.XML_ImportarDatos(ds3.GetXml, ds3.GetXmlSchema))
            Assert.Equal("A1=Tornillo|B2=Tuerca|C3=Arandela", Codigos(db, "ART_IM"))
            Assert.Equal(1.25, CDbl(db.DimeValorCampo("SELECT PRECIO FROM ART_IM WHERE COD='C3'")))
        Next
    End Sub

    ' Plantillas: <SQL>, {SQL:...} con formato, <NREG_SQL>, <OPERA>, <SI> condicionales, <MSG> y {{VAR:tipo:pregunta}}
    <Fact>
    Public Sub Plantillas_ReemplazaInstruccionesSql()
        For Each db In Bases.Ambas
            Bases.LlenarArticulos(db, "ART_PL")
            Dim t = db.ReemplazaInstruccionesSql("Total: <SQL>SELECT COUNT(*) FROM ART_PL</SQL>; Precio: {SQL:SELECT PRECIO FROM ART_PL WHERE COD='A1'::""0.00""}")
            Assert.Equal("Total: 3; Precio: 2,50", t)
            Assert.Equal("Cambiados 2", db.ReemplazaInstruccionesSql("Cambiados <NREG_SQL>UPDATE ART_PL SET PRECIO=5 WHERE PRECIO<3</NREG_SQL>"))
            Assert.Equal("[SÍ][no]", db.ReemplazaInstruccionesSql("[<SI><SQL>SELECT COUNT(*) FROM ART_PL</SQL>=3;SÍ;no</SI>][<SI>1=2;SÍ;no</SI>]"))
            Dialogos.AlAbrirMensaje()
            Assert.Equal("fin", db.ReemplazaInstruccionesSql("<MSG>Aviso</MSG>fin"))
            Assert.StartsWith("MessageBoxForm", Dialogos.Vistos.Last)
            ' La variable se pregunta al usuario y entra en la instrucción con el formato del motor
            Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                                 Dialogos.Poner(f, "TRespuesta", "4,5")
                                                 Dialogos.Pulsar(f, "BAceptar")
                                             End Sub)
            Dim dt = db.DataTable("SELECT COD FROM ART_PL WHERE PRECIO < {{VAR:D:Precio máximo}} ORDER BY COD")
            Assert.Equal("B2", dt.Rows(0)(0).ToString)
            Assert.Equal(1, dt.Rows.Count)
            Assert.Contains("Precio máximo", Dialogos.Vistos.Last)
            Dialogos.Limpiar()
        Next
    End Sub

    ' Sincronizar una tabla con fechas de MariaDB a SQLite: las fechas llegan en el formato de SQLite, nuevas y cambiadas
    <Fact>
    Public Sub SincronizarTablas_FechasEnElDestino()
        Dim origen = Bases.MariaDB(), destino = Bases.SQLite()
        For Each db In {origen, destino}
            db.EjecutarSql("DROP TABLE IF EXISTS ART_FE")
            db.EjecutarSql("CREATE TABLE ART_FE (COD VARCHAR(10), ALTA DATETIME)")
        Next
        origen.EjecutarSql("INSERT INTO ART_FE (COD, ALTA) VALUES ('A1', '2026-01-02 10:30:00'), ('B2', '2026-03-04 08:15:00')")
        destino.EjecutarSql("INSERT INTO ART_FE (COD, ALTA) VALUES ('B2', '2025-01-01 00:00:00')")
        __DB.__SincronizarTablas(origen, destino, "ART_FE", "ART_FE", "COD", "COD,ALTA")
        Dim fechas = destino.DataTable("SELECT COD, strftime('%d/%m/%Y %H:%M', ALTA) FROM ART_FE ORDER BY COD").AsEnumerable.Select(Function(r) r(0).ToString & "=" & r(1).ToString)
        Assert.Equal("A1=02/01/2026 10:30|B2=04/03/2026 08:15", String.Join("|", fechas))
        origen.EjecutarSql("DROP TABLE ART_FE")
    End Sub

End Class
