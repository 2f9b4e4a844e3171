' El usuario pide una licencia de uso concurrente; las licencias van en tablas de la base (__LicenciasServidor). La comprobación queda
' como está escrita (pide SQL Server: nombre y versión del servidor, GETDATE()); en MariaDB, con las tablas que su
' propio código espera, no concede ninguna licencia, y lo que va detrás de ella cuenta las licencias en uso
Public Class LicenciasTests

    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    <Fact>
    Public Sub LicenciasServidor_EnMariaDBNoConcedeLicenciaYCuentaLasEnUso()
        Dim db = Bases.MariaDB()
        db.EjecutarSql("DROP TABLE IF EXISTS UT_LicenciasEnUso")
        db.EjecutarSql("DROP TABLE IF EXISTS UT_LicenciasServidor")
        db.EjecutarSql("CREATE TABLE UT_LicenciasServidor (Id INT AUTO_INCREMENT PRIMARY KEY, Programa VARCHAR(50), Version INT, ServidorSql VARCHAR(50), VersionSql INT, FechaAlta DATETIME, FechaBaja DATETIME NULL, NumeroLicencias INT, Hash VARCHAR(30))")
        db.EjecutarSql("CREATE TABLE UT_LicenciasEnUso (Id INT AUTO_INCREMENT PRIMARY KEY, Programa VARCHAR(50), FechaInicio DATETIME, FechaFin DATETIME NULL, NombreEquipo VARCHAR(50), IdSesion INT, NumeroInstancias INT, FechaComprobacion DATETIME NULL)")
        ' Un registro de licencia cualquiera (su hash no es el de la clave del programa)
        db.EjecutarSql("INSERT INTO UT_LicenciasServidor (Programa, Version, ServidorSql, VersionSql, FechaAlta, NumeroLicencias, Hash) VALUES ('" & My.Application.Info.ProductName & "', 0, 'x', 0, NOW(), 10, 'x')")
        Dialogos.AlAbrir(Of FUtilError)(Sub(f) f.Close())
        Dim lic As New __LicenciasServidor(db, "", 0)
        Assert.False(lic.LicenciaCorrecta)
        Assert.Equal(0, lic.Id)
        Assert.Equal(0, lic.NumeroLicencias)
        Assert.Equal(0, lic.IdUso)
        Assert.Contains("SERVERNAME", Dialogos.Vistos.Single)
        ' Detrás de la comprobación: licencias en uso (sin fecha de fin) y disponibles
        db.EjecutarSql("INSERT INTO UT_LicenciasEnUso (Programa, FechaInicio, NombreEquipo, IdSesion, NumeroInstancias) VALUES ('" & lic.Programa & "', NOW(), 'A', 1, 1)")
        db.EjecutarSql("INSERT INTO UT_LicenciasEnUso (Programa, FechaInicio, NombreEquipo, IdSesion, NumeroInstancias) VALUES ('" & lic.Programa & "', NOW(), 'B', 1, 1)")
        db.EjecutarSql("INSERT INTO UT_LicenciasEnUso (Programa, FechaInicio, FechaFin, NombreEquipo, IdSesion, NumeroInstancias) VALUES ('" & lic.Programa & "', NOW(), NOW(), 'C', 1, 0)")
        Assert.Equal(2, lic.LicenciasEnUso)
        Assert.Equal(0, lic.LicenciasDisponibles)
        Assert.True(lic.Desregistrar())
        db.EjecutarSql("DROP TABLE UT_LicenciasEnUso")
        db.EjecutarSql("DROP TABLE UT_LicenciasServidor")
    End Sub

End Class
