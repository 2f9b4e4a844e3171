
' Consultar y editar registros: FGrDatos.MostrarLista como rejilla editable o como lista y FEdRegistro
' (las copias que se compilan en MITEVEX): grabar cambios, borrar, editar un registro y elegir filas,
' sobre SQLite y MariaDB
Public Class ListadoTests

    Public Sub New()
        FijarCultura()
    End Sub

    ''' <summary>
    ''' Both databases run this test; crear differs only in the ID type. The table is rebuilt with
    ''' three known rows, so the counts are 3 before the delete and 2 after it.
    ''' </summary>
    Private Shared Sub EditarBorrarYElegir(db As MITEVEX.__DB, crear As String)
        db.EjecutarSql("DROP TABLE IF EXISTS LIS_ARTICULOS")
        db.EjecutarSql(crear)
        db.EjecutarSql("INSERT INTO LIS_ARTICULOS (ID,COD,PRECIO) VALUES (1,'A1',2.5)")
        db.EjecutarSql("INSERT INTO LIS_ARTICULOS (ID,COD,PRECIO) VALUES (2,'B2',4)")
        db.EjecutarSql("INSERT INTO LIS_ARTICULOS (ID,COD,PRECIO) VALUES (3,'C3',7)")
        Dim filas As Integer, lista As Integer
        ' f is declared outside the Using so the callback can tell it apart from other windows,
        ' and its selection can be read after it closes. It is disposed by hand at the end.
        Dim f As New MITEVEX.FGrDatos
        Using d As New Dialogos(Function(v)
                                    ' Contestar returns True only for a MessageBoxForm that has a
                                    ' Yes button, which answers the delete confirmation. Other
                                    ' message boxes fall through and are closed.
                                    If Dialogos.Contestar(v, "Yes") Then Return True
                                    If v.GetType.Name = "FEdRegistro" Then
                                        ' Un registro campo a campo: el código pasa a C1
                                        Dim campos = DirectCast(Dialogos.Ctl(v, "LV"), ListView)
                                        ' The field row is found by text starting with COD,
                                        ' compared in upper case. Its value becomes C1, and
                                        ' BGrabarCerrar saves it.
                                        campos.Items.Cast(Of ListViewItem).First(Function(i) i.Text.ToUpper.StartsWith("COD")).Selected = True
                                        Dialogos.Ctl(v, "TValor").Text = "C1"
                                        Dialogos.Pulsar(v, "BGrabarCerrar")
                                        Return True
                                    End If
                                    If v IsNot f Then Return False
                                    ' Rejilla editable (se rellena al activarse; sin gestor de ventanas, con Mostrar)
                                    Dialogos.Pulsar(f, "BMostrar")
                                    ' CObj uses late binding to reach DataGr on the StrGr control,
                                    ' whose type this code does not reference.
                                    Dim g As DataGridView = CObj(Dialogos.Ctl(f, "StrGr")).DataGr
                                    filas = g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                    ' Because of ORDER BY ID, row 1 is ID 2; its PRECIO goes from
                                    ' 4 to 5, as asserted after the form closes.
                                    Dim fila = DirectCast(g.Rows(1).DataBoundItem, DataRowView)
                                    fila("PRECIO") = 5
                                    fila.EndEdit()
                                    f.BGrabar.PerformClick()
                                    ' Lista: borrar la tercera fila y elegir la primera
                                    f.TabC.SelectedIndex = 0
                                    lista = f.LV.Items.Count
                                    ' Item 2 is ID 3; once the confirmation is answered Yes, it is
                                    ' deleted and the table keeps 2 rows.
                                    f.LV.Items(2).Selected = True
                                    f.BBorrar.PerformClick()
                                    ' The selection is cleared so that only item 0 (ID 1) is
                                    ' selected when BAbrir runs.
                                    f.LV.SelectedItems.Clear()
                                    f.LV.Items(0).Selected = True
                                    Dialogos.Pulsar(f, "BAbrir")
                                    f.BCerrar.PerformClick()
                                    Return True
                                End Function)
            Dim r As DialogResult = f.MostrarLista(db, "SELECT ID,COD,PRECIO FROM LIS_ARTICULOS ORDER BY ID", "Artículos", False, True)
            Assert.True(d.Errores = "", d.Errores)
            Assert.Equal(DialogResult.OK, r)
        End Using
        Assert.Equal(3, filas)
        Assert.Equal(3, lista)
        Assert.Equal(5.0, CDbl(db.DimeValorCampo("SELECT PRECIO FROM LIS_ARTICULOS WHERE ID=2")))
        Assert.Equal(2, CInt(db.DimeValorCampos("SELECT COUNT(*) FROM LIS_ARTICULOS")(0)))
        Assert.Equal("C1", db.DimeValorCampo("SELECT COD FROM LIS_ARTICULOS WHERE ID=1"))
        ' Seleccion gives the ID of the chosen row; SeleccionNombre and FilaSeleccionada(1) give
        ' its COD, already changed to C1.
        Assert.Equal("1", f.Seleccion)
        Assert.Equal("C1", f.SeleccionNombre)
        Assert.Equal("C1", f.FilaSeleccionada(1))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SQLite_EditaBorraYElige()
        EditarBorrarYElegir(SQLite("listado"), "CREATE TABLE LIS_ARTICULOS (ID INTEGER PRIMARY KEY, COD VARCHAR(10), PRECIO DOUBLE)")
    End Sub

    <Fact>
    Public Sub MariaDB_EditaBorraYElige()
        EditarBorrarYElegir(MariaDB(), "CREATE TABLE LIS_ARTICULOS (ID INT PRIMARY KEY, COD VARCHAR(10), PRECIO DOUBLE)")
    End Sub

End Class
