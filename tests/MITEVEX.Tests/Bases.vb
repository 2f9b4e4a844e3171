' Las dos bases de las pruebas: la MariaDB que arranca .ci/run (127.0.0.1, base strtest, usuario str/str) y un archivo SQLite temporal
Friend Class Bases

    Public Const CadenaMariaDB As String = "Server=127.0.0.1;Port=3306;Database=strtest;Uid=str;Pwd=str;SslMode=None"

    ''' <summary>
    ''' Each call opens a new connection and fails the test at once if it cannot connect, so callers
    ''' get a connected __DB.
    ''' </summary>
    Public Shared Function MariaDB() As __DB
        Dim db As New __DB(__DB.TiposConexion.MySql, CadenaMariaDB, "Pruebas MariaDB")
        Assert.True(db.Conectar())
        Return db
    End Function

    ''' <summary>
    ''' Without a name each call uses a new temporary file, so tests share no data; passing the same
    ''' name reopens that file.
    ''' </summary>
    Public Shared Function SQLite(Optional nombre As String = "") As __DB
        Dim db As New __DB(__DB.TiposConexion.SQLite, "Data Source=" & ArchivoSQLite(nombre), "Pruebas SQLite")
        Assert.True(db.Conectar())
        Return db
    End Function

    Public Shared Function ArchivoSQLite(Optional nombre As String = "") As String
        ' An empty name becomes a GUID in its 32-digit form, giving mitevex_<guid>.sqlite in the
        ' temp folder.
        If nombre = "" Then nombre = Guid.NewGuid.ToString("N")
        Return IO.Path.Combine(IO.Path.GetTempPath(), "mitevex_" & nombre & ".sqlite")
    End Function

    ' Las dos, para las pruebas que se hacen en ambas
    Public Shared Iterator Function Ambas() As IEnumerable(Of __DB)
        ' The yield is lazy: SQLite is connected only when the loop reaches it, after MariaDB.
        Yield MariaDB()
        Yield SQLite()
    End Function

    ' Tabla de artículos con id autonumérico, vacía
    Public Shared Sub CrearArticulos(db As __DB, tabla As String)
        ' Dropping first leaves the table empty, so ids restart at 1.
        db.EjecutarSql("DROP TABLE IF EXISTS " & tabla)
        ' Only MySql gets AUTO_INCREMENT; any other type gets the SQLite syntax.
        If db.TipoConexion = __DB.TiposConexion.MySql Then
            db.EjecutarSql("CREATE TABLE " & tabla & " (Id INT AUTO_INCREMENT PRIMARY KEY, COD VARCHAR(10), NOMBRE VARCHAR(40), PRECIO DOUBLE)")
        Else
            db.EjecutarSql("CREATE TABLE " & tabla & " (Id INTEGER PRIMARY KEY AUTOINCREMENT, COD VARCHAR(10), NOMBRE VARCHAR(40), PRECIO DOUBLE)")
        End If
    End Sub

    Public Shared Sub LlenarArticulos(db As __DB, tabla As String)
        ' On the new table the three rows get ids 1, 2 and 3 in this order.
        CrearArticulos(db, tabla)
        db.EjecutarSql("INSERT INTO " & tabla & " (COD, NOMBRE, PRECIO) VALUES ('A1', 'Tornillo', 2.5)")
        db.EjecutarSql("INSERT INTO " & tabla & " (COD, NOMBRE, PRECIO) VALUES ('B2', 'Tuerca', 4)")
        db.EjecutarSql("INSERT INTO " & tabla & " (COD, NOMBRE, PRECIO) VALUES ('C3', 'Arandela', 1)")
    End Sub

End Class
