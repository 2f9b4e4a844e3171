' El usuario gestiona sus licencias: el gestor FLicencias y las operaciones de __Registro (registrar, liberar, reactivar, cambiar
' el nº de licencias, correos) contra el sustituto del servicio web STR, que rechaza toda petición de licencias.
' Cada una termina en la negativa del propio programa, y ninguna escribe el archivo de licencia local.
Public Class LicenciasTests
    Implements IDisposable

    Private Const ProgramaPrueba As String = "PRUEBA_ZALMELIX_REG"
    Private Const CifPrueba As String = "X0000000T"

    Private Shared ReadOnly Property ArchivoLicencia As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CryptoKey", ProgramaPrueba & ".CryptoKey")
        End Get
    End Property

    Public Sub New()
        ' Un error capturado por el código (MostrarError) llega a la prueba en vez de quedar oculto: así una
        ' negativa viene de la respuesta del servicio y no de un fallo
        MITEVEX.Util.lanzarExcepcion = True
        Assert.StartsWith("http://127.0.0.1:", ServicioPrueba.Direccion)
        If IO.File.Exists(ArchivoLicencia) Then IO.File.Delete(ArchivoLicencia)
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        If IO.File.Exists(ArchivoLicencia) Then IO.File.Delete(ArchivoLicencia)
    End Sub

    Private Shared Function AbrirGestor() As FLicencias
        Dim frm As New FLicencias(New EVROLIN.WS_STR.WS_StrDatos)
        frm._Cif = CifPrueba
        frm._Empresa = "Empresa de prueba"
        frm._Email = "usuario@prueba.example"
        frm._Contacto = "Contacto"
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function
    Private Shared Sub Pestana(frm As Form, nombre As String)
        Buscar(Of TabControl)(frm, "TabC").SelectedTab = Buscar(Of TabPage)(frm, nombre)
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub FLicencias_RegistrarPuesto_ElServicioNoDaLicencias()
        Using cerrador As New CerradorDialogos With {.Respuesta = DialogResult.Yes}, frm As FLicencias = AbrirGestor()
            ' Sin licencias contratadas en el servicio: la lista queda sin programas, y sin la pestaña de administración
            Dim contratadas As ListView = Buscar(Of ListView)(frm, "LVContratadas")
            Assert.True(contratadas.Items.Cast(Of ListViewItem).All(Function(i) i.Text = ""))
            Assert.Empty(frm.Controls.Find("TabAsignarLicencias", True))
            Assert.Equal(EVROLIN.Sistema.ClaveEquipo, Buscar(Of Label)(frm, "LCodigoEquipo").Text)
            '
            Pestana(frm, "TabRegistrarEstacion")
            Escribir(frm, "TVersionEquipo", "1")
            Escribir(frm, "TNLicenciasEquipo", "1")
            ' El servicio no ofrece ninguna aplicación
            Pulsar(frm, "BRegistrarEquipo")
            Assert.Contains("Seleccione aplicación", cerrador.Dialogos.Last)
            ' La lista de aplicaciones la da el servicio, que la rechaza; con la clave del programa puesta en ella, el
            ' registro consulta las licencias contratadas y se cancela sin escribir el archivo local
            Dim aplicacion As ComboBox = Buscar(Of ComboBox)(frm, "CoAplicacion")
            aplicacion.SelectedIndex = aplicacion.Items.Add(ProgramaPrueba)
            Pulsar(frm, "BRegistrarEquipo")
            Assert.Contains("Error registrando. Operación cancelada.", cerrador.Dialogos.Last)
            Assert.False(IO.File.Exists(ArchivoLicencia))
            ' Comprobar: el equipo no está activado
            Pulsar(frm, "BComprobar")
            Assert.Contains("El equipo NO está activado", cerrador.Dialogos.Last)
            ' Reactivar: la máquina no está en el servicio
            Pulsar(frm, "BActualizar")
            Assert.StartsWith("FListaMensajes", cerrador.Dialogos.Last)
            Assert.Contains("No se ha encontrado la máquina", cerrador.Dialogos.Last)
            ' Liberar (se confirma con Sí): no hay registro que liberar
            Dim antes As Integer = cerrador.Dialogos.Count
            Pulsar(frm, "BAnularRegistroEquipo")
            Assert.Equal(antes + 1, cerrador.Dialogos.Count)
            Assert.Contains("liberar las licencias", cerrador.Dialogos.Last)
            Assert.DoesNotContain("anulado correctamente", cerrador.Todo)
            '
            Assert.False(IO.File.Exists(ArchivoLicencia))
        End Using
    End Sub

    <Fact>
    Public Sub FLicencias_PanelDeControl_ElServicioNoGraba()
        Using cerrador As New CerradorDialogos, frm As FLicencias = AbrirGestor()
            Pestana(frm, "TabPanelDeControl")
            Escribir(frm, "TEmpresa", "Otra empresa")
            Escribir(frm, "TContacto", "Otro contacto")
            Escribir(frm, "TEMail", "otro@prueba.example")
            Pulsar(frm, "BCambiarEmail")
            Assert.Contains("*** Error actualizando datos ***", cerrador.Dialogos.Last)
            Assert.Equal("usuario@prueba.example", Buscar(Of Label)(frm, "LEmail").Text)
            '
            Escribir(frm, "TPasswordAnterior", "clave")
            Escribir(frm, "TPasswordNueva", "nueva")
            Escribir(frm, "TPasswordRepetir", "nueva")
            Pulsar(frm, "BPasswordCambiar")
            Assert.Contains("*** Error cambiando la contraseña ***", cerrador.Dialogos.Last)
        End Using
    End Sub

    <Fact>
    Public Sub Registro_CambioDeLicenciasYCorreos_SeRechazan()
        Using cerrador As New CerradorDialogos, registro As New __Registro("mail.example", "de@prueba.example", "cc@prueba.example")
            Assert.False(registro.ActualizarLicenciasContratadas(CifPrueba, ProgramaPrueba))
            Assert.Contains("Registro de licencia no encontrado", cerrador.Dialogos.Last)
            Assert.False(registro.EnviarCorreoLicencias(CifPrueba, ProgramaPrueba))
            Assert.Contains("No se pudo enviar el correo electrónico. Datos incorrectos.", cerrador.Dialogos.Last)
            Assert.False(registro.EnviarCorreoConfirmarLicencias(CifPrueba, ProgramaPrueba, 3))
            Assert.Contains("No se pudo enviar el correo electrónico. Datos incorrectos.", cerrador.Dialogos.Last)
            Assert.False(registro.LiberarRegistroEquipo(CifPrueba, ProgramaPrueba, EVROLIN.Sistema.ClaveEquipo))
            Assert.False(IO.File.Exists(ArchivoLicencia))
        End Using
    End Sub

    <Fact>
    Public Sub ServicioInaccesible_ElErrorLlegaYNoSeEscribeLicencia()
        Dim ajustes As Configuration.ApplicationSettingsBase = AjustesProxy()
        ajustes(AjusteDireccion) = "http://127.0.0.1:" & PuertoLibre() & "/ws/ws_strDatos.asmx"
        Try
            Using cerrador As New CerradorDialogos, registro As New __Registro("mail.example", "de@prueba.example", "cc@prueba.example")
                Assert.ThrowsAny(Of Net.WebException)(Function() registro.RegistrarEquipo(EVROLIN.Sistema.ClaveEquipo, "EQUIPO", CifPrueba, ProgramaPrueba, 1, 1))
                Assert.False(IO.File.Exists(ArchivoLicencia))
                Assert.Empty(cerrador.Dialogos)
            End Using
        Finally
            ajustes(AjusteDireccion) = ServicioPrueba.Direccion
        End Try
    End Sub

End Class
