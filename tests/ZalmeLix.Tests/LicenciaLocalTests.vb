Imports System.Globalization
Imports System.Threading

' El usuario arranca el programa: comprobación de licencia (ClSesion.EstaActivado -> __Registro.EstaRegistradoEquipo) sobre
' el archivo local <CommonApplicationData>/CryptoKey/<Programa>.CryptoKey. En este equipo no hay licencia: la
' respuesta es DEMO. Los archivos que escriben estas pruebas llevan un hash que no es el de este equipo y se
' borran al terminar; ninguno pasa la comprobación.
Public Class LicenciaLocalTests
    Implements IDisposable

    Private Const ProgramaPrueba As String = "PRUEBA_ZALMELIX"

    Private Shared ReadOnly Property ArchivoLicencia As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CryptoKey", ProgramaPrueba & ".CryptoKey")
        End Get
    End Property

    Private ReadOnly _cultura As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' Un error capturado por el código (MostrarError) sale en vez de quedar oculto: así una negativa viene de
        ' la comprobación y no de un fallo
        MITEVEX.Util.lanzarExcepcion = True
        If IO.File.Exists(ArchivoLicencia) Then IO.File.Delete(ArchivoLicencia)
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = _cultura
        If IO.File.Exists(ArchivoLicencia) Then IO.File.Delete(ArchivoLicencia)
    End Sub

    ''' <summary>Un archivo con el formato del programa y la fecha dada, con un hash que no es el de este equipo.</summary>
    Private Shared Sub EscribirArchivoHashIncorrecto(fecha As String)
        Dim s As String = " Archivo de prueba"
        s &= vbCrLf & "·CIF=X0000000T"
        s &= vbCrLf & "·EQUIPO=" & EVROLIN.Sistema.ClaveEquipo
        s &= vbCrLf & "·PROGRAMA=" & ProgramaPrueba
        s &= vbCrLf & "·VERSION=99"
        s &= vbCrLf & "·NºLICENCIAS=5"
        s &= vbCrLf & "·FECHA_LIMITE=NULL"
        s &= vbCrLf & "·HASH=00000000000000000000"
        s &= vbCrLf & "·FECHA=" & fecha
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ArchivoLicencia))
        IO.File.WriteAllText(ArchivoLicencia, s)
    End Sub
    Private Shared Function FechaAhora() As String
        Return Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub SinArchivoDeLicencia_EsDemo()
        Using cerrador As New CerradorDialogos
            Dim sesion As New ClSesion With {.Programa = ProgramaPrueba}
            Assert.False(sesion.EstaActivado(True))
            Assert.Equal("DEMO", sesion.Producto)
            Assert.Empty(cerrador.Dialogos)
        End Using
    End Sub

    <Fact>
    Public Sub ArchivoConHashIncorrecto_SeRechaza()
        ' Otra cultura que la del archivo (dd/MM/yyyy): la fecha se lee igual y se llega al hash
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        EscribirArchivoHashIncorrecto(FechaAhora())
        Using cerrador As New CerradorDialogos
            Dim sesion As New ClSesion With {.Programa = ProgramaPrueba}
            Assert.False(sesion.EstaActivado(True))
            Assert.Equal("DEMO", sesion.Producto)
            Assert.Contains("HASH INCORRECTO", cerrador.Todo)
        End Using
    End Sub

    <Fact>
    Public Sub NombreDeEjecutablePropio_SinMensaje()
        ' Con otro nombre el programa muestra el rechazo y termina (como con End), así que no se prueba aquí.
        ' Con el nombre del ejecutable propio (dado como "nombre.exe") la comprobación corre entera, sin mensaje
        Dim propio As String = Process.GetCurrentProcess().MainModule.ModuleName.ToLower
        Using cerrador As New CerradorDialogos
            Dim sesion As New ClSesion With {.Programa = ProgramaPrueba, .NombreArchivoEjecutable = propio}
            Assert.False(sesion.EstaActivado(True))
            Assert.Equal("DEMO", sesion.Producto)
            Assert.Empty(cerrador.Dialogos)
        End Using
    End Sub

    <Fact>
    Public Sub ArchivoEditadoOConFechaIlegible_SeRechazaAntesDelHash()
        Dim sesion As New ClSesion With {.Programa = ProgramaPrueba}
        ' La fecha guardada no coincide con la del archivo (más de 10 s): editado a mano
        EscribirArchivoHashIncorrecto(Now.AddHours(-1).ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture))
        Using cerrador As New CerradorDialogos
            Assert.False(sesion.EstaActivado(True))
            Assert.Contains("editado o modificado", cerrador.Todo)
            Assert.DoesNotContain("HASH", cerrador.Todo)
        End Using
        ' Una fecha que no es dd/MM/yyyy HH:mm:ss
        EscribirArchivoHashIncorrecto(Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        Using cerrador As New CerradorDialogos
            Assert.False(sesion.EstaActivado(True))
            Assert.Contains("Fecha incorrecta", cerrador.Todo)
        End Using
        Assert.Equal("DEMO", sesion.Producto)
    End Sub

End Class
