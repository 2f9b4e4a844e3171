Imports System.IO

' El usuario edita el diccionario (W_Mostrar abre FrmDiccionario: abrir, editar, guardar, cargar de la base
' viva, comprobar la estructura) y la comprobación o creación de la estructura de una base desde el diccionario
Public Class DiccionarioTests

    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    ' Diccionario con una tabla de clave COD (sin propietario: en MariaDB y SQLite la tabla va en la base) y una vista
    Private Shared Function Diccionario(Optional longitudNombre As Integer = 20, Optional conPrecio As Boolean = False) As __Diccionario
        Dim dic As New __Diccionario With {.Codigo = "PRUEBA", .Programa = "MITEVEX", .Version = New Version(1, 0, 0, 0)}
        Dim t As New EVROLIN.__Diccionario.DiccTabla With {.Propietario = "", .Tabla = "DIC_ART", .Descripcion = "Artículos"}
        t.Campos.Add(New EVROLIN.__Diccionario.DiccTabla.DiccCampo With {.Campo = "COD", .Tipo = "VARCHAR", .Longitud = 10, .EsClave = True, .AdmiteNulos = False, .Orden = 1})
        t.Campos.Add(New EVROLIN.__Diccionario.DiccTabla.DiccCampo With {.Campo = "NOMBRE", .Tipo = "VARCHAR", .Longitud = longitudNombre, .Orden = 2})
        If conPrecio Then t.Campos.Add(New EVROLIN.__Diccionario.DiccTabla.DiccCampo With {.Campo = "PRECIO", .Tipo = "FLOAT", .Orden = 3})
        dic.Tablas.Add(t)
        dic.Vistas.Add(New EVROLIN.__Diccionario.DiccVista With {.Propietario = "", .Vista = "DIC_VISTA", .InstruccionSql = "SELECT COD, NOMBRE FROM DIC_ART"})
        Return dic
    End Function

    Private Shared Sub Limpiar(db As __DB)
        db.EjecutarSql("DROP VIEW IF EXISTS DIC_VISTA")
        db.EjecutarSql("DROP TABLE IF EXISTS DIC_ART")
    End Sub

    ' Crear la estructura, volver a comprobarla sin cambios y después añadir un campo (y ensanchar uno en MariaDB)
    <Fact>
    Public Sub ComprobarEstructura_CreaTablaVistaYCamposConSuRegistro()
        For Each db In Bases.Ambas
            Limpiar(db)
            Dim log() As String = {}
            Assert.True(Diccionario().ComprobarEstructura(db, log), String.Join(vbLf, log))
            Assert.Contains(log, Function(l) l.Contains("DIC_ART"))
            db.EjecutarSql("INSERT INTO DIC_ART (COD, NOMBRE) VALUES ('A1', 'Tornillo')")
            Assert.Equal("Tornillo", db.DimeValorCampo("SELECT NOMBRE FROM DIC_VISTA WHERE COD='A1'"))
            ' El diccionario se carga de vuelta de la base viva, con sus campos y la vista
            Dim cargado As New __Diccionario
            Assert.True(cargado.CargarDiccionario(db))
            Dim t = cargado.Tablas.Single(Function(x) x.Tabla.ToUpper = "DIC_ART")
            Assert.Equal("COD,NOMBRE", String.Join(",", t.Campos.Select(Function(c) c.Campo.ToUpper)))
            Assert.Contains(cargado.Vistas, Function(v) v.Vista.ToUpper = "DIC_VISTA")
            ' Clave primaria: COD repetido no entra
            Assert.ThrowsAny(Of Exception)(Function() db.EjecutarSql("INSERT INTO DIC_ART (COD, NOMBRE) VALUES ('A1', 'Otro')"))
            ' Otra vez: nada que hacer
            log = {}
            Assert.True(Diccionario().ComprobarEstructura(db, log), String.Join(vbLf, log))
            Assert.Contains(log, Function(l) l.Contains("OK tabla DIC_ART"))
            ' Un campo nuevo (y en MariaDB un texto más largo)
            log = {}
            Dim ensanchar As Boolean = db.TipoConexion = __DB.TiposConexion.MySql
            Assert.True(Diccionario(If(ensanchar, 60, 20), True).ComprobarEstructura(db, log), String.Join(vbLf, log))
            Assert.True(db.Info.ExisteColumna("", "", "DIC_ART", "PRECIO"))
            If ensanchar Then
                Assert.Contains(log, Function(l) l.Contains("Campo modificado DIC_ART.NOMBRE"))
                db.EjecutarSql("UPDATE DIC_ART SET NOMBRE='" & New String("x"c, 50) & "'")
            End If
            Assert.True(db.Info.ExisteTabla(db.Info.Database, "", "DIC_ART"))
            Limpiar(db)
        Next
    End Sub

    ' Diccionario importado de MariaDB y guardado: recrea su tabla, con la clave autonumérica, en MariaDB y en SQLite
    <Fact>
    Public Sub Importado_RecreaLaTablaConSuClaveEnAmbas()
        Dim maria = Bases.MariaDB()
        maria.EjecutarSql("DROP TABLE IF EXISTS DIC_PIEZAS")
        maria.EjecutarSql("CREATE TABLE DIC_PIEZAS (Id INT AUTO_INCREMENT PRIMARY KEY, NOMBRE VARCHAR(40), PESO DOUBLE, ALTA DATE)")
        Dim importado As New __Diccionario
        Assert.True(importado.CargarDiccionario(maria))
        importado.Tablas.RemoveAll(Function(t) t.Tabla.ToUpper <> "DIC_PIEZAS")
        importado.Vistas.Clear()
        importado.Procedimientos.Clear()
        Dim archivo As String = Path.Combine(Path.GetTempPath(), "mitevex_" & Guid.NewGuid.ToString("N") & ".XmlDiccionario")
        Assert.True(importado.Grabar(archivo))
        Dim dic As New __Diccionario
        Assert.True(dic.Leer(archivo))
        maria.EjecutarSql("DROP TABLE DIC_PIEZAS")
        For Each db In {maria, Bases.SQLite()}
            Dim log() As String = {}
            Assert.True(dic.ComprobarEstructura(db, log), String.Join(vbLf, log))
            db.EjecutarSql("INSERT INTO DIC_PIEZAS (NOMBRE, PESO, ALTA) VALUES ('Placa', 2.5, '2026-01-02')")
            Assert.Equal("1", db.DimeValorCampo("SELECT Id FROM DIC_PIEZAS WHERE NOMBRE='Placa'"))
        Next
        maria.EjecutarSql("DROP TABLE DIC_PIEZAS")
    End Sub

    ' El editor: abre el diccionario guardado, se cambia la descripción de la tabla y se guarda; se carga otro de la base
    ' viva y se comprueba la estructura (registro en FListaMensajes); al salir pregunta si guardar
    <Fact>
    Public Sub Editor_AbreEditaGuardaCargaDeLaBaseYComprueba()
        Dim db = Bases.SQLite()
        Limpiar(db)
        Dim archivo As String = Path.Combine(Path.GetTempPath(), "mitevex_" & Guid.NewGuid.ToString("N") & ".XmlDiccionario")
        Assert.True(Diccionario().Grabar(archivo))
        Dim dic As New __Diccionario
        Assert.True(dic.Leer(archivo))
        Dim tablas As String = "", campos As Integer, tablasBase As String = ""
        Dialogos.AlAbrir(Of FrmDiccionario)(Sub(f)
                                                 Dim lista = Dialogos.Control(Of ListBox)(f, "ListaTablas")
                                                 tablas = String.Join(",", lista.Items.Cast(Of Object))
                                                 lista.SelectedIndex = 0
                                                 campos = Dialogos.Control(Of TelreVia.StrGrid)(f, "StrGrCampos").StrGr.Rows.Count
                                                 Dialogos.Poner(f, "TTablaDescripcion", "Artículos del almacén")
                                                 Dialogos.Pulsar(f, "TSB_Guardar")
                                                 ' Cargar de la base viva en un diccionario nuevo
                                                 db.EjecutarSql("CREATE TABLE OTRA_TABLA (ID INTEGER PRIMARY KEY, TEXTO VARCHAR(10))")
                                                 Dialogos.Pulsar(f, "TSB_Importar")
                                                 tablasBase = String.Join(",", lista.Items.Cast(Of Object))
                                                 Dialogos.Pulsar(f, "TSB_Comprobar")
                                             End Sub)
        Dim registro As String = ""
        Dialogos.AlAbrir(Of FListaMensajes)(Sub(f)
                                                registro = String.Join(vbLf, f.Lista.Items.Cast(Of Object))
                                                f.Close()
                                            End Sub)
        Dialogos.AlAbrir(Of FrmDiccionario)(Sub(f) Dialogos.Pulsar(f, "TSB_Salir"))
        Dialogos.AlAbrirMensaje(DialogResult.No)
        Assert.True(dic.W_Mostrar(Nothing, db))
        Assert.Equal(".DIC_ART", tablas)
        Assert.Equal(2, campos)
        Assert.Contains("OTRA_TABLA", tablasBase)
        Assert.Contains("Proceso finalizado sin errores", registro)
        Assert.StartsWith("MessageBoxForm", Dialogos.Vistos.Last)
        Dim leido As New __Diccionario
        Assert.True(leido.Leer(archivo))
        Assert.Equal("Artículos del almacén", leido.DimeTabla("DIC_ART").Descripcion)
        db.EjecutarSql("DROP TABLE OTRA_TABLA")
    End Sub

    ' Guardar y volver a leer el diccionario: los campos (más de diez) salen en su orden y conservan su fecha de obsolescencia
    <Fact>
    Public Sub GrabarYLeer_OrdenDeCamposYFechaObsoleta()
        Dim dic = Diccionario()
        Dim t = dic.DimeTabla("DIC_ART")
        For i As Integer = 3 To 11
            t.Campos.Add(New EVROLIN.__Diccionario.DiccTabla.DiccCampo With {.Campo = "C" & i, .Tipo = "INT", .Orden = i})
        Next
        t.Campos(1).FechaObsoleto = New Date(2025, 6, 30)
        Dim archivo As String = Path.Combine(Path.GetTempPath(), "mitevex_" & Guid.NewGuid.ToString("N") & ".XmlDiccionario")
        Assert.True(dic.Grabar(archivo))
        Dim leido As New __Diccionario
        Assert.True(leido.Leer(archivo))
        Assert.Equal("COD,NOMBRE,C3,C4,C5,C6,C7,C8,C9,C10,C11", String.Join(",", leido.DvCampos("", "DIC_ART").Cast(Of DataRowView).Select(Function(r) r("Campo").ToString)))
        Assert.Equal(New Date(2025, 6, 30), leido.DimeTabla("DIC_ART").Campos.Single(Function(c) c.Campo = "NOMBRE").FechaObsoleto)
    End Sub

    ' Rejilla de campos del editor: borrar una fila contestando No la deja en la rejilla, y un campo nuevo con el nombre
    ' de otro de la tabla no entra (el aviso se cierra solo; si entrase, se aceptan título, descripción y tipo propuestos)
    <Fact>
    Public Sub Editor_BorrarConNoYCampoRepetido_NoCambianLosCampos()
        Dim dic = Diccionario()
        Dim cancelado As Boolean, filas As Integer
        Dialogos.AlAbrir(Of FrmDiccionario)(Sub(f)
                                                 Dialogos.Control(Of TabControl)(f, "TabC").SelectedTab = Dialogos.Control(Of TabPage)(f, "TabTablas")
                                                 Dialogos.Control(Of ListBox)(f, "ListaTablas").SelectedIndex = 0
                                                 ' Supr en la fila: la rejilla pregunta con UserDeletingRow (la de Mono no lo lanza)
                                                 Dim gr = Dialogos.Control(Of TelreVia.StrGrid)(f, "StrGrCampos").StrGr
                                                 Dim borrar As New DataGridViewRowCancelEventArgs(gr.Rows(1))
                                                 GetType(DataGridView).GetMethod("OnUserDeletingRow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(gr, {borrar})
                                                 cancelado = borrar.Cancel
                                                 Dialogos.Pulsar(f, "BCamposMas")
                                                 filas = gr.Rows.Count
                                                 Dialogos.Pulsar(f, "TSB_Salir")
                                             End Sub)
        Dialogos.AlAbrirMensaje(DialogResult.No)
        For Each respuesta In {"cod", Nothing, Nothing, Nothing}
            Dialogos.AlAbrir("Form", Sub(f)
                                         If respuesta IsNot Nothing Then Dialogos.Todos(f).OfType(Of TextBox).First.Text = respuesta
                                         f.DialogResult = DialogResult.OK
                                     End Sub)
        Next
        Dialogos.AlAbrirMensaje(DialogResult.No)
        Assert.True(dic.W_Mostrar(Nothing, Bases.SQLite()))
        Assert.True(cancelado)
        Assert.Equal(2, filas)
        Assert.Equal("COD,NOMBRE", String.Join(",", dic.DimeTabla("DIC_ART").Campos.Select(Function(c) c.Campo)))
    End Sub

End Class
