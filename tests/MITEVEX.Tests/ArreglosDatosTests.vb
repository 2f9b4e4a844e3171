Imports System.IO
Imports System.Reflection

' Arreglos en los diálogos, las conexiones, los enlaces y la rejilla: respuesta en blanco permitida,
' DbCon.ini sin conexiones, renombrar un grupo con enlaces, Mayúsculas+Tab en la rejilla
Public Class ArreglosDatosTests

    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    ' Un número que se puede dejar en blanco se acepta en blanco
    <Fact>
    Public Sub StrInputBox_NumeroEnBlancoPermitidoSeAcepta()
        Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                             Dialogos.Poner(f, "TRespuesta", "")
                                             Dialogos.Pulsar(f, "BAceptar")
                                         End Sub)
        Dim r As String = "5"
        Assert.True(Util.StrInputBox("Carga (kN)", r, True, sePuedeAceptarEnBlanco:=True))
        Assert.Equal("", r)
    End Sub

    ' Un DbCon.ini sin ninguna conexión carga las del app.config, sin error
    <Fact>
    Public Sub ConexionesIni_SinConexionesCargaLasDelAppConfig()
        Dim ini = Path.Combine(Path.GetTempPath(), "mitevex_dbcon_" & Guid.NewGuid.ToString("N") & ".ini")
        File.WriteAllText(ini, "")
        Try
            Dim col As New __Datos.__ColDB
            Assert.True(col.CargarConexiones_Ini(ini))
            Assert.Equal("Pruebas MariaDB|Pruebas clave mala", String.Join("|", col.Col.Select(Function(c) c.CnxNombre)))
        Finally
            File.Delete(ini)
        End Try
    End Sub

    ' Renombrar en la ventana de grupos un grupo con enlaces: el grupo cambia y sus enlaces siguen en él
    <Fact>
    Public Sub Grupos_RenombrarUnGrupoConEnlacesLosConserva()
        For Each db In Bases.Ambas
            db.EjecutarSql("DROP TABLE IF EXISTS G_LinksDetalle")
            db.EjecutarSql("DROP TABLE IF EXISTS G_LinksGrupos")
            Dim lk As New __Links(db)
            Assert.True(lk.ComprobarEstructura())
            Assert.True(lk.GrupoNuevo("Normas"))
            db.EjecutarSql("INSERT INTO G_LinksDetalle (Grupo,Nombre,Orden,Link) VALUES ('Normas','EHE-08',1,'https://example.com/ehe')")
            Dim lista = ""
            Dialogos.AlAbrir("FLinksGrupos", Sub(f)
                                                 Dim lv = Dialogos.Control(Of ListView)(f, "LV")
                                                 lv.Items(0).Selected = True
                                                 Dialogos.Pulsar(f, "TSB_Editar")
                                                 lista = String.Join("|", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                                 Dialogos.Pulsar(f, "TSB_Cerrar")
                                             End Sub)
            Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                                 Dialogos.Poner(f, "TRespuesta", "Normativa")
                                                 Dialogos.Pulsar(f, "BAceptar")
                                             End Sub)
            Assert.True(lk.PantallaGrupos())
            Assert.True(Dialogos.QuedanPendientes = 0, String.Join(vbLf, Dialogos.Vistos))
            Assert.Equal("Normativa", lista)
            Dim menu As New ToolStripMenuItem("Enlaces")
            Assert.True(lk.RellenaMenuGrupos(menu))
            Dim grupo = DirectCast(menu.DropDownItems(0), ToolStripMenuItem)
            Assert.Equal("Normativa", grupo.Text)
            Assert.Equal("EHE-08", grupo.DropDownItems.Cast(Of ToolStripItem).Single.Text)
            Dialogos.Limpiar()
        Next
    End Sub

    ' Con Intro a la derecha, Mayúsculas+Tab en la última columna vuelve a la columna anterior de la misma fila
    <Fact>
    Public Sub Rejilla_MayusculasTabEnLaUltimaColumnaVuelveALaAnterior()
        Using f As New Windows.Forms.Form, dg As New DataGridView With {.Dock = DockStyle.Fill, .ColumnCount = 3, .AllowUserToAddRows = False}
            f.Controls.Add(dg)
            f.Show()
            dg.Rows.Add(2)
            Dim eventos As New Form.Control.__DataGr.__Eventos(dg)
            dg.CurrentCell = dg(2, 0)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dg, {New KeyEventArgs(Keys.Tab Or Keys.Shift)})
            Assert.Equal("1,0", dg.CurrentCell.ColumnIndex & "," & dg.CurrentCell.RowIndex)
        End Using
    End Sub

End Class
