Imports System.IO

' El usuario elige o define una conexión y conecta (DbCon.ini, app.config, nueva conexión, servidor SQL, usuario y clave)
Public Class ConexionTests

    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    ' DbCon.ini junto al programa: se elige la conexión, su cadena lleva {User}/{Password} y se preguntan
    <Fact>
    Public Sub SeleccionarCnx_DbConIni_PreguntaUsuarioYClaveYConecta()
        Dim ini As String = Path.Combine(New ApplicationServices.ApplicationBase().Info.DirectoryPath, "DbCon.ini")
        File.WriteAllText(ini, "[DbConnection_001]" & vbCrLf & "Name=Almacén" & vbCrLf &
                          "String=Server=127.0.0.1;Port=3306;Database=strtest;Uid={User};Pwd={Password};SslMode=None" & vbCrLf &
                          "Type=MySql" & vbCrLf & "User={User}" & vbCrLf)
        Try
            Dim tipos As String = ""
            Dialogos.AlAbrir(Of FDbSeleccionarCnx)(Sub(f)
                                                       ' Las del ini y detrás las del app.config (tipo guardado como número)
                                                       tipos = String.Join(",", Dialogos.Control(Of ListView)(f, "LV").Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
                                                       Dialogos.Control(Of ListView)(f, "LV").Items(0).Selected = True
                                                       Dialogos.Pulsar(f, "BAceptar")
                                                   End Sub)
            Dialogos.AlAbrir("FUsuarioPassword", Sub(f)
                                                     Dialogos.Poner(f, "TUsuario", "str")
                                                     Dialogos.Poner(f, "TPassword", "str")
                                                     Dialogos.Pulsar(f, "TSB_Aceptar")
                                                 End Sub)
            Dim db As __DB = __DB.__WPantalla_SeleccionarCnx()
            Assert.NotNull(db)
            Assert.Equal("MySql,MySql,MySql", tipos)
            Assert.Equal("Almacén", db.CnxNombre)
            Assert.Equal(__DB.TiposConexion.MySql, db.TipoConexion)
            Assert.True(db.Conectar())
            Assert.Equal("strtest", db.Info.Database)
        Finally
            File.Delete(ini)
        End Try
    End Sub

    ' Las conexiones del app.config (NombreConexion, TipoConexion, CadenaConexion)
    <Fact>
    Public Sub SeleccionarConexion_AppConfig_Conecta()
        Dialogos.AlAbrir(Of FDbSeleccionarConexion)(Sub(f)
                                                        Dialogos.Control(Of ListBox)(f, "ListCnx").SelectedIndex = 0
                                                        Dialogos.Pulsar(f, "BConectar")
                                                    End Sub)
        Dim db As New __DB(__DB.TiposConexion.SinDefinir, "")
        Dim nombre As String = ""
        Assert.True(db.WPantalla_SeleccionarConexion(False, nombre))
        Assert.Equal("Pruebas MariaDB", nombre)
        Assert.Equal(__DB.TiposConexion.MySql, db.TipoConexion)
        Assert.Equal(1, CInt(db.DimeValorCampo("SELECT 1")))
    End Sub

    ' Nueva conexión tecleada en FDbConectar: un archivo SQLite
    <Fact>
    Public Sub PreguntarNuevaConexion_SQLite_Conecta()
        Dim archivo As String = Bases.ArchivoSQLite()
        Dialogos.AlAbrir(Of FDbConectar)(Sub(f)
                                             Dialogos.Control(Of RadioButton)(f, "RaSQLite").Checked = True
                                             Dialogos.Poner(f, "TNombre", "Local")
                                             Dialogos.Poner(f, "CoCadenaConexion", "Data Source=" & archivo)
                                             Dialogos.Pulsar(f, "BAceptar")
                                         End Sub)
        Dim db As __DB = __DB.__WPantalla_PreguntarNuevaConexion()
        Assert.NotNull(db)
        Assert.Equal(__DB.TiposConexion.SQLite, db.TipoConexion)
        Assert.Equal("Local", db.CnxNombre)
        Assert.True(File.Exists(archivo))
    End Sub

    ' FDbServidorSql arma la cadena de SQL Server y la prueba antes de aceptar: aquí no hay SQL Server, así que da el
    ' mensaje del programa y no acepta; con Cancelar no devuelve nada
    <Fact>
    Public Sub ServidorSql_PruebaLaConexionAntesDeAceptar()
        Dialogos.AlAbrir("FDbServidorSql", Sub(f)
                                               Dialogos.Poner(f, "CoServidor", "127.0.0.1,1")
                                               Dialogos.Poner(f, "CoBaseDatos", "Obras")
                                               Dialogos.Control(Of RadioButton)(f, "RaSql").Checked = True
                                               Dialogos.Poner(f, "TUsuario", "sa")
                                               Dialogos.Poner(f, "TPassword", "clave")
                                               Dialogos.Pulsar(f, "BAceptar")
                                           End Sub)
        Dialogos.AlAbrir(Of FUtilError)(Sub(f) f.Close())
        Dialogos.AlAbrir("FDbServidorSql", Sub(f) Dialogos.Pulsar(f, "BCancelar"))
        Dim cadena As String = ""
        Assert.False(__DB.__WPantalla_ServidorSql(cadena, ""))
        Assert.Equal("", cadena)
        Assert.Equal(3, Dialogos.Vistos.Count)
    End Sub

    ' Una cadena errónea (la segunda conexión del app.config tiene mal la clave) falla con el mensaje del programa y no conecta
    <Fact>
    Public Sub CadenaErronea_FallaConElMensajeDelProgramaYNoConecta()
        Dialogos.AlAbrir(Of FDbSeleccionarConexion)(Sub(f)
                                                        Dialogos.Control(Of ListBox)(f, "ListCnx").SelectedIndex = 1
                                                        Dialogos.Pulsar(f, "BConectar")
                                                    End Sub)
        Dialogos.AlAbrir(Of FUtilError)(Sub(f) f.Close())
        Dim db As New __DB(__DB.TiposConexion.SinDefinir, "")
        Assert.False(db.WPantalla_SeleccionarConexion())
        Assert.Contains("Access denied", Dialogos.Vistos(1))
        ' Conectar por nombre, sin ventana
        Dialogos.AlAbrir(Of FUtilError)(Sub(f) f.Close())
        Assert.False(New FDbSeleccionarConexion().ConectarCon(db, "Pruebas clave mala"))
        Assert.Equal(3, Dialogos.Vistos.Count)
        Assert.True(New FDbSeleccionarConexion().ConectarCon(db, "Pruebas MariaDB"))
        Assert.ThrowsAny(Of Exception)(Function() New __DB(__DB.TiposConexion.MySql, "").Conectar())
    End Sub

End Class
