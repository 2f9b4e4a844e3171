Imports System.IO

' El usuario mantiene el menú de enlaces guardado en la base (G_LinksGrupos, G_LinksDetalle), editado con FLinksLista/FLinksEditar;
' un clic en el menú abre el enlace
Public Class LinksTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so these calls run before every test.
    ''' </summary>
    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    <Fact>
    Public Sub Links_CreaTablasEditaRellenaElMenuYAbreElEnlace()
        ' The whole scenario runs once per engine in Bases.Ambas; both tables are dropped first,
        ' so ComprobarEstructura has to create them from scratch.
        For Each db In Bases.Ambas
            db.EjecutarSql("DROP TABLE IF EXISTS G_LinksDetalle")
            db.EjecutarSql("DROP TABLE IF EXISTS G_LinksGrupos")
            Dim lk As New __Links(db)
            ' The two checks that follow show what ComprobarEstructura leaves behind: the groups
            ' table and the Link column of the detail table.
            Assert.True(lk.ComprobarEstructura())
            Assert.True(db.Info.ExisteTabla("", "", "G_LinksGrupos"))
            Assert.True(db.Info.ExisteColumna("", "", "G_LinksDetalle", "Link"))
            Assert.True(lk.GrupoNuevo("Normas"))
            Assert.True(lk.GrupoNuevo("Programas"))
            ' El enlace: un programa que deja una marca al abrirse
            Dim carpeta = Path.Combine(Path.GetTempPath(), "mitevex_links_" & Guid.NewGuid.ToString("N"))
            Directory.CreateDirectory(carpeta)
            Dim marca = Path.Combine(carpeta, "abierto.txt")
            Dim programa = Path.Combine(carpeta, "enlace.sh")
            ' The link target is a shell script that writes the marker file when it runs, and
            ' chmod makes it executable so the link can launch it.
            File.WriteAllText(programa, "#!/bin/sh" & vbLf & "echo abierto > " & marca & vbLf)
            Process.Start("chmod", "+x " & programa).WaitForExit()
            ' Nuevo enlace desde la lista
            Dialogos.AlAbrir("FLinksLista", Sub(f) Dialogos.Pulsar(f, "TSB_Nuevo"))
            Dialogos.AlAbrir("FLinksEditar", Sub(f)
                                                 Dialogos.Poner(f, "TNombre", "Marcador")
                                                 ' Index 0 is the first group created, Normas, which
                                                 ' is why the link later appears under the first
                                                 ' submenu.
                                                 Dialogos.Control(Of ComboBox)(f, "CoGrupo").SelectedIndex = 0
                                                 Dialogos.Poner(f, "TOrden", "1")
                                                 Dialogos.Poner(f, "TLink", programa)
                                                 Dialogos.Pulsar(f, "TSB_Grabar")
                                             End Sub)
            Dim filas As Integer
            Dim orden As String = ""
            Dialogos.AlAbrir("FLinksLista", Sub(f)
                                                filas = Dialogos.Control(Of ListView)(f, "LV").Items.Count
                                                ' Orden es la quinta columna de la lista, no la etiqueta de la fila
                                                orden = Dialogos.Control(Of ListView)(f, "LV").Items(0).SubItems(4).Text
                                                Dialogos.Pulsar(f, "TSB_Cerrar")
                                            End Sub)
            ' Once PantallaLista returns, QuedanPendientes being 0 shows that all three queued
            ' handlers ran; on failure the message lists the windows that were seen.
            Assert.True(lk.PantallaLista())
            Assert.True(Dialogos.QuedanPendientes = 0, String.Join(vbLf, Dialogos.Vistos))
            Assert.Equal(1, filas)
            Assert.Equal("1", orden)
            ' El menú: un submenú por grupo, con sus enlaces
            Dim menu As New ToolStripMenuItem("Enlaces")
            Assert.True(lk.RellenaMenuGrupos(menu))
            ' One submenu per group, in the order the groups were created.
            Assert.Equal("Normas|Programas", String.Join("|", menu.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text)))
            Dim enlace = DirectCast(menu.DropDownItems(0), ToolStripMenuItem).DropDownItems(0)
            Assert.Equal("Marcador", enlace.Text)
            ' The click starts the script without waiting for it, so the test polls for the marker
            ' up to 50 times, 100 ms apart, about 5 seconds.
            enlace.PerformClick()
            For i = 1 To 50
                If File.Exists(marca) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.True(File.Exists(marca))
            ' Clears this engine's dialog state before the next pass of the loop.
            Dialogos.Limpiar()
        Next
    End Sub

    ' La ventana de grupos los lista y Subir sube el elegido (y lo deja elegido)
    <Fact>
    Public Sub Grupos_ListaYSubeElElegido()
        Dim lk As New __Links(Bases.SQLite())
        Assert.True(lk.ComprobarEstructura())
        Assert.True(lk.GrupoNuevo("Normas"))
        Assert.True(lk.GrupoNuevo("Proveedores"))
        Dim antes = "", despues = ""
        Dialogos.AlAbrir("FLinksGrupos", Sub(f)
                                             Dim lv = Dialogos.Control(Of ListView)(f, "LV")
                                             antes = String.Join("|", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                             ' Selecting the second item, Proveedores, and
                                             ' pressing Subir moves it to the top; despues adds
                                             ' the selected item's text to show it stays selected.
                                             lv.Items(1).Selected = True
                                             Dialogos.Pulsar(f, "TSB_Subir")
                                             despues = String.Join("|", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)) & " > " & lv.SelectedItems(0).Text
                                             Dialogos.Pulsar(f, "TSB_Cerrar")
                                         End Sub)
        Assert.True(lk.PantallaGrupos())
        Assert.Equal("Normas|Proveedores", antes)
        Assert.Equal("Proveedores|Normas > Proveedores", despues)
    End Sub

End Class
