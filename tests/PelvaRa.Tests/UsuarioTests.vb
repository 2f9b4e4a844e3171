Imports System.Windows.Forms

' Usuarios, contraseñas y firmas con PIN (Usuario, FUsuarioIniciar, S_PIN) sobre SQLite y MariaDB
Public Class UsuarioTests

    Public Sub New()
        FijarCultura()
    End Sub

    Private Shared Function UsuarioNuevo(db As MITEVEX.__DB) As Usuario
        db.EjecutarSql("DROP TABLE IF EXISTS C_USUARIOS")
        db.EjecutarSql("CREATE TABLE C_USUARIOS (USUARIO VARCHAR(30) PRIMARY KEY, NOMBRE VARCHAR(50), PASSWORD VARCHAR(40), PIN VARCHAR(8))")
        db.EjecutarSql("INSERT INTO C_USUARIOS (USUARIO,NOMBRE,PASSWORD) VALUES ('ANA','Ana'," &
                       db.SQL.PonComillas(Usuario.PasswordCodificada("m1", "ALMACEN", "ANA", "Secreto")) & ")")
        Dim u As New Usuario
        Assert.True(u.IniciarVariables(db, "ALMACEN", "Almacén", "almacen.exe", "", "C_USUARIOS", "USUARIO", "PASSWORD", "NOMBRE", "ADMIN", True, "PIN"))
        Return u
    End Function

    ''' <summary>Rellena FUsuarioIniciar y acepta.</summary>
    Private Shared Function Entrar(usuario As String, clave As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.GetType.Name <> "FUsuarioIniciar" Then Return False
                   Dialogos.Ctl(f, "TUsuario").Text = usuario
                   Dialogos.Ctl(f, "TPassword").Text = clave
                   Dialogos.Pulsar(f, "TSB_Aceptar")
                   Return True
               End Function
    End Function

    ''' <summary>Rellena la ventana de nueva contraseña o PIN (FUsuarioPassword de MITEVEX) y acepta.</summary>
    Private Shared Function NuevaClave(clave As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.GetType.Name <> "FUsuarioPassword" Then Return False
                   Dialogos.Ctl(f, "TPassword").Text = clave
                   Dialogos.Ctl(f, "TConfirmar").Text = clave
                   Dialogos.Pulsar(f, "TSB_Aceptar")
                   Return True
               End Function
    End Function

    Private Shared Sub EntrarYCambiarClave(db As MITEVEX.__DB)
        Dim u As Usuario = UsuarioNuevo(db)
        ' Usuario y contraseña pedidos en FUsuarioIniciar; la contraseña se guarda codificada
        Using d As New Dialogos(Entrar("ANA", "secreto"))
            Assert.True(u.PantallaPreguntarUsuario())
            Assert.Equal("Ana", u.DimeValorCampo("NOMBRE"))
        End Using
        Using d As New Dialogos(Entrar("ANA", "otra"))
            Assert.False(u.PantallaPreguntarUsuario())
        End Using
        ' Nueva contraseña
        Using d As New Dialogos(NuevaClave("Nueva1"))
            Assert.True(u.PantallaCambiarPassword())
            Assert.Equal("", d.Errores)
        End Using
        u.Password = "nueva1"
        Assert.True(u.PasswordCorrecta)
        ' El administrador que aún no está en la tabla se da de alta y pone su contraseña
        u.u = "ADMIN"
        u.Password = "raiz"
        Using d As New Dialogos(NuevaClave("raiz"))
            Assert.True(u.PasswordCorrecta)
        End Using
        Assert.Equal("Administrador", db.DimeValorCampo("SELECT NOMBRE FROM C_USUARIOS WHERE USUARIO='ADMIN'"))
        ' Un usuario desconocido que no es el administrador no entra
        u.u = "NADIE"
        Assert.False(u.PasswordCorrecta)
    End Sub

    <Fact>
    Public Sub SQLite_EntraYCambiaContrasena()
        EntrarYCambiarClave(SQLite("usuarios"))
    End Sub

    <Fact>
    Public Sub MariaDB_EntraYCambiaContrasena()
        EntrarYCambiarClave(MariaDB())
    End Sub

    ' PIN: se restablece (8 caracteres, guardado codificado), se firma con él en S_PIN con huella,
    ' la huella se comprueba y la firma se anula
    Private Shared Sub FirmarConPin(db As MITEVEX.__DB)
        Dim u As Usuario = UsuarioNuevo(db)
        u.u = "ANA"
        db.EjecutarSql("DROP TABLE IF EXISTS S_PIN")
        Assert.True(u.ComprobarEstructuraPin())
        Using d As New Dialogos(NuevaClave("12345678"))
            Assert.True(u.PantallaCambiarPin())
        End Using
        Assert.NotEqual("12345678", db.DimeValorCampo("SELECT PIN FROM C_USUARIOS WHERE USUARIO='ANA'"))

        Dim mensajes As New MITEVEX.FListaMensajes
        Using d As New Dialogos(Function(f)
                                    If f.GetType.Name <> "FUtilPin" Then Return False
                                    Dialogos.Ctl(f, "TPin").Text = "12345678"
                                    Dialogos.Pulsar(f, "BAceptar")
                                    Return True
                                End Function)
            Dim n As Integer = u.PantallaFirmarMediantePin("ENTREGA", "ALBARAN", {"A-1", "A-2"}, "ALMACEN", "", mensajes)
            Assert.Equal(2, n)
        End Using
        Assert.Contains("2 documentos firmados correctamente", mensajes.Lista.Items.Cast(Of String))
        Dim ids As DataTable = db.DataTable("SELECT Id,Codigo,Valida FROM S_PIN ORDER BY Id")
        Assert.Equal(2, ids.Rows.Count)
        Dim id1 As Integer = CInt(ids.Rows(0)("Id"))
        Assert.True(Usuario.PIN_ComprobarHuellaDigital(db, id1))

        ' Una fila tocada a mano pierde la huella y queda no válida
        db.EjecutarSql("UPDATE S_PIN SET Codigo='A-9' WHERE Id=" & id1)
        Assert.False(Usuario.PIN_ComprobarHuellaDigital(db, id1))
        Assert.False(db.A_Boolean(db.DimeValorCampo("SELECT Valida FROM S_PIN WHERE Id=" & id1)))

        ' Anular la firma de la otra
        Dim id2 As Integer = CInt(ids.Rows(1)("Id"))
        Assert.True(Usuario.PIN_AnularFirma(db, id2, "error"))
        Assert.False(Usuario.PIN_ComprobarHuellaDigital(db, id2))
        Assert.Contains("Firma anulada-error", db.DimeValorCampo("SELECT Observacion FROM S_PIN WHERE Id=" & id2).ToString)
    End Sub

    <Fact>
    Public Sub SQLite_FirmaConPin()
        FirmarConPin(SQLite("pin"))
    End Sub

    <Fact>
    Public Sub MariaDB_FirmaConPin()
        FirmarConPin(MariaDB())
    End Sub

    ' Sin PIN (ventana cancelada): no se firma nada
    <Fact>
    Public Sub SQLite_SinPinNoFirma()
        Dim db As MITEVEX.__DB = SQLite("pinmal")
        Dim u As Usuario = UsuarioNuevo(db)
        u.u = "ANA"
        u.ComprobarEstructuraPin()
        db.EjecutarSql("UPDATE C_USUARIOS SET PIN='x'")
        Dim mensajes As New MITEVEX.FListaMensajes
        Using d As New Dialogos(Function(f)
                                    If f.GetType.Name <> "FUtilPin" Then Return False
                                    Return False
                                End Function)
            Assert.Equal(0, u.PantallaFirmarMediantePin("ENTREGA", "ALBARAN", {"A-1"}, "ALMACEN", "", mensajes))
        End Using
        Assert.Contains("Operación de firma cancelada", mensajes.Lista.Items.Cast(Of String))
        Assert.Equal(0, CInt(db.DimeValorCampos("SELECT COUNT(*) FROM S_PIN")(0)))
    End Sub

    ' Código de acceso rápido: usuario y hash con la clave; nunca para SOPORTE, SYSTEM o vacío
    <Fact>
    Public Sub CodigoAccesoRapido()
        Dim u As New Usuario
        Dim c As String = u.CodigoAccesoRapido("ANA", "clave")
        Assert.StartsWith("ANA:", c)
        Assert.NotEqual(c, u.CodigoAccesoRapido("ANA", "otra"))
        Assert.Equal("", u.CodigoAccesoRapido("soporte", "clave"))
        Assert.Equal("", u.CodigoAccesoRapido("", "clave"))
        ' La contraseña codificada no distingue mayúsculas pero sí usuario y aplicación
        Assert.Equal(Usuario.PasswordCodificada("m1", "APP", "ana", "Clave"), Usuario.PasswordCodificada("m1", "APP", "ANA", "CLAVE"))
        Assert.NotEqual(Usuario.PasswordCodificada("m1", "APP", "ANA", "CLAVE"), Usuario.PasswordCodificada("m1", "OTRA", "ANA", "CLAVE"))
        Assert.Equal("", Usuario.PasswordCodificada("m2", "APP", "ANA", "CLAVE"))
    End Sub

End Class
