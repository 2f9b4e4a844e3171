Imports Dicc = PelvaRa.Datos.DB.DiccionarioOld

' Diccionario de la base de datos en ZA_TABLAS / ZA_VISTAS / ZA_COLUMNAS (Datos.DB.DiccionarioOld,
' FDatosEstructura): carga desde el esquema, exportación e importación XML, borrado y comprobación
Public Class DiccionarioTests

    Public Sub New()
        FijarCultura()
    End Sub

    Private Shared Sub Preparar(db As MITEVEX.__DB)
        For Each t As String In {"ZA_COLUMNAS", "ZA_VISTAS", "ZA_TABLAS", "DIC_CLIENTES"}
            db.EjecutarSql("DROP TABLE IF EXISTS " & t)
        Next
        Assert.True(Dicc.ComprobarTablasDiccionario(db))
    End Sub

    ' MariaDB: carga las tablas del esquema con sus columnas, exporta, borra, importa y comprueba
    <Fact>
    Public Sub MariaDB_CargaExportaImportaYComprueba()
        Dim db As MITEVEX.__DB = MariaDB()
        Preparar(db)
        db.EjecutarSql("CREATE TABLE DIC_CLIENTES (CODIGO INT NOT NULL PRIMARY KEY, NOMBRE VARCHAR(40) NULL)")
        Using d As New Dialogos
            Assert.True(Dicc.BD_CargarTablasAlDiccionario(db, "T"))
        End Using
        Assert.Equal("CODIGO", Dicc.DimeCamposClave(db, "*", "*", "DIC_CLIENTES"))
        Assert.Equal("NOMBRE", db.DimeValorCampo("SELECT CAMPO FROM ZA_COLUMNAS WHERE TABLA='DIC_CLIENTES' AND ES_CLAVE=0"))
        ' La base strtest es compartida: el diccionario se queda sólo con la tabla de la prueba
        db.EjecutarSql("DELETE FROM ZA_COLUMNAS WHERE TABLA<>'DIC_CLIENTES'")
        db.EjecutarSql("DELETE FROM ZA_TABLAS WHERE TABLA<>'DIC_CLIENTES'")
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "pelvara_dicc.XML_SCH")
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        Assert.True(Dicc.XML_ExportarDiccionario(db, archivo))
        Assert.True(Dicc.BorrarDiccionario(db))
        Assert.Equal(0, CInt(db.DimeValorCampos("SELECT COUNT(*) FROM ZA_COLUMNAS")(0)))
        Assert.True(Dicc.XML_ImportarDiccionario(db, archivo, True, False))
        Assert.Equal("CODIGO", Dicc.DimeCamposClave(db, "*", "*", "DIC_CLIENTES"))

        ' La tabla que falta se crea desde el diccionario
        db.EjecutarSql("DROP TABLE DIC_CLIENTES")
        Dim err As String = "", log() As String = Nothing
        Assert.True(Dicc.ComprobarEstructura(db, err, log))
        Assert.DoesNotContain(If(log, {}), Function(l) l.Contains("ERROR"))
        db.EjecutarSql("INSERT INTO DIC_CLIENTES (CODIGO,NOMBRE) VALUES (1,'Ana')")
        Assert.Equal("Ana", db.DimeValorCampo("SELECT NOMBRE FROM DIC_CLIENTES WHERE CODIGO=1"))

        ' Una tabla con la estructura de otra (TABLA_SCHEMA) se crea con la clave de esa otra
        db.EjecutarSql("DROP TABLE IF EXISTS DIC_CLIENTES_2")
        db.EjecutarSql("INSERT INTO ZA_TABLAS (BASE,PROPIETARIO,TABLA,TABLA_SCHEMA) VALUES ('*','*','DIC_CLIENTES_2','DIC_CLIENTES')")
        Assert.True(Dicc.ComprobarEstructura(db, err, log))
        Assert.Equal("CODIGO", db.DimeValorCampo("SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.KEY_COLUMN_USAGE WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='DIC_CLIENTES_2' AND CONSTRAINT_NAME='PRIMARY'"))
        db.EjecutarSql("DROP TABLE DIC_CLIENTES_2")
    End Sub

    ' SQLite (sin INFORMATION_SCHEMA): cargar el diccionario con la estructura actual lee tablas y vistas de la base
    <Fact>
    Public Sub SQLite_CargaTablasYVistas()
        Dim db As MITEVEX.__DB = SQLite("dicc_carga")
        Preparar(db)
        db.EjecutarSql("CREATE TABLE DIC_CLIENTES (CODIGO INT NOT NULL PRIMARY KEY, NOMBRE VARCHAR(40) NULL)")
        db.EjecutarSql("CREATE VIEW DIC_NOMBRES AS SELECT NOMBRE FROM DIC_CLIENTES")
        Using d As New Dialogos
            Assert.True(Dicc.BD_CargarTablasAlDiccionario(db, "T"))
            Assert.True(Dicc.BD_CargarTablasAlDiccionario(db, "V"))
        End Using
        Assert.Equal("CODIGO", Dicc.DimeCamposClave(db, "*", "*", "DIC_CLIENTES"))
        Assert.Contains("SELECT NOMBRE FROM DIC_CLIENTES", db.DimeValorCampo("SELECT I_SQL FROM ZA_VISTAS WHERE VISTA='DIC_NOMBRES'"))
    End Sub

    ' La ventana del diccionario (SQLite): lista las tablas, edita y graba, ve los campos de una tabla y
    ' comprueba la estructura, con el resultado en FListaMensajes
    <Fact>
    Public Sub SQLite_VentanaListaEditaYComprueba()
        Dim db As MITEVEX.__DB = SQLite("dicc")
        Preparar(db)
        db.EjecutarSql("INSERT INTO ZA_TABLAS (BASE,PROPIETARIO,TABLA,DESCRIPCION) VALUES ('*','*','DIC_CLIENTES','Clientes')")
        db.EjecutarSql("INSERT INTO ZA_COLUMNAS (BASE,PROPIETARIO,TABLA,CAMPO,ORDEN,ES_CLAVE,ADMITE_NULOS,ES_IDENTIDAD,TIPO,LONGITUD) VALUES ('*','*','DIC_CLIENTES','CODIGO',0,1,0,0,'INT',0)")
        db.EjecutarSql("INSERT INTO ZA_COLUMNAS (BASE,PROPIETARIO,TABLA,CAMPO,ORDEN,ES_CLAVE,ADMITE_NULOS,ES_IDENTIDAD,TIPO,LONGITUD) VALUES ('*','*','DIC_CLIENTES','NOMBRE',1,0,1,0,'VARCHAR',40)")
        Dim resultado As String = "", tablas As Integer, campos As Integer, pestana As Integer
        Using d As New Dialogos(Function(v)
                                    If TypeOf v Is MITEVEX.FListaMensajes Then resultado = String.Join(vbLf, DirectCast(v, MITEVEX.FListaMensajes).Lista.Items.Cast(Of String))
                                    If TypeOf v IsNot FDatosEstructura Then Return False
                                    Dim f = DirectCast(v, FDatosEstructura)
                                    Dim gTablas = DirectCast(Dialogos.Ctl(f, "DataGrTablas"), DataGridView)
                                    Dialogos.Pulsar(f, "TSB_RehacerListaTablas")
                                    tablas = gTablas.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                    ' Una celda editada y confirmada por el usuario
                                    Dim fila = DirectCast(gTablas.Rows(0).DataBoundItem, DataRowView)
                                    fila("DESCRIPCION") = "Clientes y proveedores"
                                    fila.EndEdit()
                                    Dialogos.Boton(f, "TSB_GrabarTablas").Enabled = True
                                    Dialogos.Pulsar(f, "TSB_GrabarTablas")
                                    gTablas.CurrentCell = gTablas.Item(2, 0)
                                    Dialogos.Pulsar(f, "TSB_Campos")
                                    pestana = DirectCast(Dialogos.Ctl(f, "TabC"), TabControl).SelectedIndex
                                    campos = DirectCast(Dialogos.Ctl(f, "DataGrCampos"), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                    Dialogos.Pulsar(f, "TSB_ComprobarEstructura")
                                    Dialogos.Cerrar(f)
                                    Return True
                                End Function)
            Assert.True(Dicc.W_MostrarPantalla(db))
        End Using
        Assert.Equal(1, tablas)
        Assert.Equal(2, pestana)
        Assert.Equal(2, campos)
        Assert.Equal("Clientes y proveedores", db.DimeValorCampo("SELECT DESCRIPCION FROM ZA_TABLAS WHERE TABLA='DIC_CLIENTES'"))
        Assert.Contains("Comprobación finalizada correctamente", resultado)
        ' La tabla que faltaba ya existe
        db.EjecutarSql("INSERT INTO DIC_CLIENTES (CODIGO,NOMBRE) VALUES (1,'Ana')")
    End Sub

End Class
