Imports System.Globalization
Imports System.Threading

''' <summary>Conexiones de las pruebas: MariaDB de .ci/run y ficheros SQLite temporales.</summary>
Friend Module Bases

    Public Const CadenaMariaDB As String = "Server=127.0.0.1;Port=3306;Database=strtest;Uid=str;Pwd=str;SslMode=None"

    Public Function MariaDB() As MITEVEX.__DB
        Return New MITEVEX.__DB(MITEVEX.__DB.TiposConexion.MySql, CadenaMariaDB)
    End Function

    Public Function SQLite(nombre As String) As MITEVEX.__DB
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "pelvara_" & nombre & ".sqlite")
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        Return New MITEVEX.__DB(MITEVEX.__DB.TiposConexion.SQLite, "Data Source=" & archivo)
    End Function

    ''' <summary>
    ''' Cultura fijada (es-ES, como en Windows en español). Con lanzarExcepcion, MostrarError pasa el
    ''' error a la prueba en vez de abrir su ventana.
    ''' </summary>
    Public Sub FijarCultura()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

End Module
