' El usuario ve una consulta y la edita (lista, combos, rejilla con su adaptador, páginas, elegir filas, pegar filas,
' cambiar un campo de las filas elegidas), en MariaDB y en SQLite
Public Class RejillaTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so these two calls run before every test in this
    ''' class. The later inputs written with a decimal comma, such as '7,5', and the checks on
    ''' Dialogos.Vistos depend on this starting state.
    ''' </summary>
    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    <Fact>
    Public Sub ListaCombosYListas_SeRellenanConLaConsulta()
        ' Every assertion block runs once for each database in Bases.Ambas, so the same
        ' expectations must hold on both engines.
        For Each db In Bases.Ambas
            ' LlenarArticulos gives the three rows the checks rely on. In COD order they are A1
            ' Tornillo, B2 Tuerca and C3 Arandela, and B2 has a PRECIO of 4.
            Bases.LlenarArticulos(db, "ART_GR")
            Dim lv As New ListView
            ' The row count comes back as a Long, hence 3L. One column is created for each
            ' selected field, so there are three.
            Assert.Equal(3L, db.LV_Rellenar(lv, "SELECT COD, NOMBRE, PRECIO FROM ART_GR ORDER BY COD"))
            Assert.Equal(3, lv.Columns.Count)
            ' Items(1) is the second row in COD order. SubItems(1) holds the second field, NOMBRE.
            Assert.Equal("B2", lv.Items(1).Text)
            Assert.Equal("Tuerca", lv.Items(1).SubItems(1).Text)
            Dim co As New ComboBox
            Assert.True(db.Combo_Rellenar("SELECT COD, NOMBRE FROM ART_GR ORDER BY COD", co))
            Assert.Equal(4, co.Items.Count) ' con la línea en blanco
            ' With the blank entry at index 0, C3 (the third row) sits at index 3. Contains only
            ' requires the code to appear somewhere in the item text.
            Assert.Contains("C3", co.Items(3).ToString)
            Dim li As New ListBox
            Assert.True(db.Lista_Rellenar("SELECT NOMBRE FROM ART_GR ORDER BY COD", li))
            ' The item text is trimmed before comparing, so padding around it does not fail the
            ' check.
            Assert.Equal("Tornillo", li.Items(0).ToString.Trim)
        Next
    End Sub

    <Fact>
    Public Sub Rejilla_EditaYGrabaLosCambiosConSuAdaptador()
        For Each db In Bases.Ambas
            Bases.LlenarArticulos(db, "ART_GR")
            Dim dg As New DataGridView
            Dim ds As DataSet = Nothing
            ' ds goes in as Nothing and is used afterwards, so the call fills it through the
            ' argument. Its first table holds the query rows shown in the grid.
            Assert.True(db.DataGr_RellenaLista(dg, ds, "SELECT Id, COD, NOMBRE, PRECIO FROM ART_GR ORDER BY COD"))
            Dim t As DataTable = ds.Tables(0)
            Assert.Equal(3, t.Rows.Count)
            ' The grid table gets one change of each kind: an edit to A1, a delete of C3 (row 2)
            ' and a new D4 row with Id left as Nothing. The save must therefore write an update, a
            ' delete and an insert.
            t.Rows(0)("NOMBRE") = "Tornillo de acero"
            t.Rows(2).Delete()
            t.Rows.Add(Nothing, "D4", "Clavo", 0.5)
            Assert.True(db.DataGr_GrabaCambios(dg, ds, False))
            Dim dt = db.DataTable("SELECT COD, NOMBRE FROM ART_GR ORDER BY COD")
            ' Reading back in COD order must give A1|B2|D4, which shows that C3 is gone and D4 was
            ' inserted.
            Assert.Equal("A1|B2|D4", String.Join("|", dt.AsEnumerable.Select(Function(r) r(0).ToString)))
            Assert.Equal("Tornillo de acero", dt.Rows(0)("NOMBRE").ToString)
            ' Ya aceptados: grabar otra vez no repite nada
            Assert.False(ds.HasChanges)
        Next
    End Sub

    ' SQLite: la fila editada se graba aunque su fecha esté guardada como texto, como la escribe EjecutarSql
    <Fact>
    Public Sub Rejilla_SQLiteGrabaLaFilaConFechaEnTexto()
        Dim db = Bases.SQLite()
        ' ALTA is declared DATE, but the insert writes it as a quoted text literal. That
        ' text-stored value is the case this test covers.
        db.EjecutarSql("CREATE TABLE ART_FE (Id INTEGER PRIMARY KEY AUTOINCREMENT, NOMBRE VARCHAR(40), ALTA DATE)")
        db.EjecutarSql("INSERT INTO ART_FE (NOMBRE, ALTA) VALUES ('Tornillo', '2026-01-02')")
        Dim dg As New DataGridView
        Dim ds As DataSet = Nothing
        Assert.True(db.DataGr_RellenaLista(dg, ds, "SELECT Id, NOMBRE, ALTA FROM ART_FE"))
        ds.Tables(0).Rows(0)("NOMBRE") = "Tornillo de acero"
        ' Only NOMBRE is changed. The save must still succeed even though the row carries the
        ' text-stored ALTA.
        Assert.True(db.DataGr_GrabaCambios(dg, ds, False))
        Assert.Equal("Tornillo de acero", db.DimeValorCampo("SELECT NOMBRE FROM ART_FE"))
    End Sub

    <Fact>
    Public Sub DataTablePaginado_DaSoloLasFilasPedidas()
        For Each db In Bases.Ambas
            Bases.LlenarArticulos(db, "ART_GR")
            ' Both asserts fit the third argument as a zero-based row offset and the fourth as a
            ' row count. Offset 1 with count 2 gives B2 and C3. Offset 3 is past the three rows
            ' and gives none.
            Dim dt = db.DimeDataTable("SELECT COD FROM ART_GR ORDER BY COD", "Pagina", 1, 2)
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal("B2", dt.Rows(0)(0).ToString)
            Assert.Equal(0, db.DimeDataTable("SELECT COD FROM ART_GR ORDER BY COD", "Pagina", 3, 2).Rows.Count)
        Next
    End Sub

    ' FLvSeleccionar: varias filas elegidas, dos campos de cada una
    <Fact>
    Public Sub ElegirFilas_FLvSeleccionar()
        For Each db In Bases.Ambas
            Bases.LlenarArticulos(db, "ART_GR")
            ' The callback is registered before WPantalla_Seleccion opens FLvSeleccionar. It
            ' selects rows 0 and 2 (A1 and C3) and then accepts.
            Dialogos.AlAbrir(Of FLvSeleccionar)(Sub(f)
                                                    Dim lv = Dialogos.Control(Of ListView)(f, "LV")
                                                    lv.Items(0).Selected = True
                                                    lv.Items(2).Selected = True
                                                    Dialogos.Pulsar(f, "AceptarButton")
                                                End Sub)
            ' The result shows each chosen row giving its first two fields joined by '~', with
            ' rows joined by ';'. That produces A1~Tornillo;C3~Arandela.
            Dim r As String = db.WPantalla_Seleccion("SELECT COD, NOMBRE FROM ART_GR ORDER BY COD", "Artículos", "NOMBRE", "", True, 2)
            Assert.Equal("A1~Tornillo;C3~Arandela", r)
        Next
    End Sub

    ' FGrDatos: la lista se rellena al abrirse con todas las columnas de la consulta y al cerrar queda la fila elegida
    <Fact>
    Public Sub ElegirUnDato_FGrDatos()
        For Each db In Bases.Ambas
            Bases.LlenarArticulos(db, "ART_GR")
            Dim columnas As Integer
            Dialogos.AlAbrir(Of FGrDatos)(Sub(f)
                                              Dim lv = Dialogos.Control(Of ListView)(f, "LV")
                                              ' Se rellena al activarse; sin gestor de ventanas (Xvfb) se pide como el usuario: F5
                                              If lv.Items.Count = 0 Then Dialogos.Pulsar(f, "BMostrar")
                                              ' The column count is captured inside the callback,
                                              ' while the window is still open. The query has
                                              ' three fields, so Id is shown as a column too.
                                              columnas = lv.Columns.Count
                                              ' Deselecting row 0 leaves B2 as the only chosen row
                                              ' when the window closes.
                                              lv.Items(0).Selected = False
                                              lv.Items(1).Selected = True
                                              Dialogos.Pulsar(f, "BCerrar")
                                          End Sub)
            Dim nombre As String = ""
            ' The first field, COD, is the return value. The second field, NOMBRE, comes back
            ' through the nombre argument.
            Assert.Equal("B2", db.WPantalla_SeleccionarUnDato("SELECT COD, NOMBRE, Id FROM ART_GR ORDER BY COD", "Artículos", nombre))
            Assert.Equal("Tuerca", nombre)
            Assert.Equal(3, columnas)
        Next
    End Sub

    ' FGrDatos en la rejilla: con un cambio sin grabar, si al cerrar se contesta No a grabarlo, la ventana sigue abierta
    <Fact>
    Public Sub RejillaFGrDatos_NoGrabarAlCerrarNoLaCierra()
        Dim db = Bases.SQLite()
        Bases.LlenarArticulos(db, "ART_GR")
        Dim abierta As Boolean
        Dialogos.AlAbrir(Of FGrDatos)(Sub(f)
                                          ' The DataGridView inside the StrGrid control is reached
                                          ' through DataGr. Its DataSource is cast to a DataSet,
                                          ' and that DataSet's first table is edited.
                                          Dim gr = Dialogos.Control(Of TelreVia.StrGrid)(f, "StrGr").DataGr
                                          ' If the grid was not filled on opening, BMostrar fills
                                          ' it, in the same way as the list in the previous test.
                                          If gr.DataSource Is Nothing Then Dialogos.Pulsar(f, "BMostrar")
                                          CType(gr.DataSource, DataSet).Tables(0).Rows(0)("NOMBRE") = "Tornillo de acero"
                                          ' The No answer is queued before BCerrar is pressed, so
                                          ' it answers the save question that the pending edit
                                          ' raises.
                                          Dialogos.AlAbrirMensaje(DialogResult.No)
                                          Dialogos.Pulsar(f, "BCerrar")
                                          ' Visible is read right after BCerrar: True means
                                          ' answering No kept the window open. Close then ends the
                                          ' window so that MostrarLista can return.
                                          abierta = f.Visible
                                          f.Close()
                                      End Sub)
        ' The asserts below expect Cancel and A1's NOMBRE still Tornillo. Together they show that
        ' the edit made in the callback was never written.
        Dim r = New FGrDatos().MostrarLista(db, "SELECT Id, COD, NOMBRE, PRECIO FROM ART_GR", "", False, True, False)
        Assert.True(abierta)
        Assert.Equal(DialogResult.Cancel, r)
        Assert.Equal("Tornillo", db.DimeValorCampo("SELECT NOMBRE FROM ART_GR WHERE COD='A1'"))
    End Sub

    ' FInsertarRegistros: filas copiadas de una hoja de cálculo (tabuladores), una errónea queda en el registro de fallos
    <Fact>
    Public Sub PegarFilas_FInsertarRegistros()
        For Each db In Bases.Ambas
            ' The table starts with no rows, since the count after pasting is exactly the two
            ' pasted rows.
            Bases.CrearArticulos(db, "ART_GR")
            Dialogos.AlAbrir("FInsertarRegistros", Sub(f)
                                                        Dialogos.Poner(f, "TTabla", "ART_GR")
                                                        Dialogos.Poner(f, "TCampos", "COD, NOMBRE, PRECIO")
                                                        ' Two tab-separated lines are pasted, each with a
                                                        ' decimal comma. The trailing line break does not
                                                        ' add a third row, because the count stays at 2.
                                                        Dialogos.Poner(f, "TRegistros", "E5" & vbTab & "Perno" & vbTab & "3,25" & vbCrLf &
                                                                                        "F6" & vbTab & "Remache" & vbTab & "0,1" & vbCrLf)
                                                        Dialogos.Pulsar(f, "BProcesar")
                                                        ' The LInfo text is added to Vistos by hand, so the
                                                        ' result summary can still be checked after the
                                                        ' window closes. It becomes the last of the three
                                                        ' entries.
                                                        Dialogos.Vistos.Add(Dialogos.Control(Of Label)(f, "LInfo").Text)
                                                        Dialogos.Pulsar(f, "BCerrar")
                                                    End Sub)
            ' This queued answer closes the message box shown during processing. That box must be
            ' the second entry in Vistos.
            Dialogos.AlAbrirMensaje()
            Assert.True(db.WPantalla_InsertarRegistrosPegando())
            ' The message argument prints every seen entry whenever the count is not three.
            Assert.True(Dialogos.Vistos.Count = 3, String.Join(vbLf, Dialogos.Vistos))
            Assert.StartsWith("MessageBoxForm", Dialogos.Vistos(1))
            Assert.Equal("OK:2 / KO:0", Dialogos.Vistos.Last)
            Dim dt = db.DataTable("SELECT COD, NOMBRE, PRECIO FROM ART_GR ORDER BY COD")
            Assert.Equal(2, dt.Rows.Count)
            ' E5 sorts first, and its '3,25' was stored as 3.25, so the comma was read as the
            ' decimal separator.
            Assert.Equal(3.25, CDbl(dt.Rows(0)("PRECIO")))
            ' Clearing at the end of each pass lets the next database start with an empty Vistos,
            ' so the count of three holds again.
            Dialogos.Limpiar()
        Next
    End Sub

    ' Un campo de las filas elegidas de la lista toma el valor que se pregunta al usuario
    <Fact>
    Public Sub CambiarCampoDeLaSeleccion_PreguntaElValor()
        For Each db In Bases.Ambas
            Bases.LlenarArticulos(db, "ART_GR")
            Dim lv As New ListView
            Dim ventana As New Windows.Forms.Form
            ventana.Controls.Add(lv)
            ' The list is placed on a shown form before it is filled and rows are selected. The
            ' form is closed at the end of each pass.
            ventana.Show()
            db.LV_Rellenar(lv, "SELECT Id, COD FROM ART_GR ORDER BY COD")
            ' Rows 0 and 2 are A1 and C3. B2 stays unselected and must keep its price.
            lv.Items(0).Selected = True
            lv.Items(2).Selected = True
            ' The answer '7,5' becomes 7.5 in PRECIO. The FUtilMensajes callback closes the result
            ' message, and its text is checked through Vistos.Last.
            Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                                 Dialogos.Poner(f, "TRespuesta", "7,5")
                                                 Dialogos.Pulsar(f, "BAceptar")
                                             End Sub)
            Dialogos.AlAbrir(Of FUtilMensajes)(Sub(f) f.Close())
            ' The return value is the number of rows updated: two, one for each selected item.
            Assert.Equal(2, db.LV_CambiarValorCampoSeleccion(lv, "ART_GR", "PRECIO", "Precio"))
            Assert.Contains("OK 2 actualizados.", Dialogos.Vistos.Last)
            Dim dt = db.DataTable("SELECT PRECIO FROM ART_GR ORDER BY COD")
            ' Only A1 and C3 take 7.5, and B2 keeps its loaded price of 4.
            Assert.Equal(New Double() {7.5, 4, 7.5}, dt.AsEnumerable.Select(Function(r) CDbl(r(0))).ToArray)
            ventana.Close()
            Dialogos.Limpiar()
        Next
    End Sub

End Class
