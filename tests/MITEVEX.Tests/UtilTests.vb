Imports System.IO

' Los diálogos y ayudas por los que pasan los trabajos de base de datos: error, mensaje, PIN,
' pregunta de un valor o una fecha, archivo que abrir o guardar, correo; posición de las ventanas; ayudas de listas
Public Class UtilTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with the same culture and
    ''' with no queued dialogs or seen entries.
    ''' </summary>
    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    ' MostrarError abre FUtilError con el mensaje y la información añadida (también en Mono); con lanzarExcepcion la lanza
    <Fact>
    Public Sub MostrarError_EnseñaLaVentanaOLanzaLaExcepcion()
        ' The callback closes FUtilError at once. The window's recorded entry must hold the
        ' message followed, on the next line, by the added information.
        Dialogos.AlAbrir(Of FUtilError)(Sub(f) f.Close())
        Assert.True(Util.MostrarError(New Exception("Disco lleno"), "Guardando el modelo"))
        ' Single also fails unless exactly one window was seen.
        Assert.Contains("Disco lleno" & vbCrLf & "Guardando el modelo", Dialogos.Vistos.Single)
        ' With lanzarExcepcion set, MostrarError throws instead of opening its window. The
        ' exception's Message is the original one.
        Util.lanzarExcepcion = True
        Try
            Assert.Equal("Disco lleno", Assert.Throws(Of Exception)(Function() Util.MostrarError(New Exception("Disco lleno"))).Message)
        Finally
            ' The flag is set through the type and outlives this test, so it is reset in Finally,
            ' where it is restored even if the assertion fails.
            Util.lanzarExcepcion = False
        End Try
    End Sub

    <Fact>
    Public Sub DarMensajeYPin()
        Dialogos.AlAbrir(Of FUtilMensajes)(Sub(f) Dialogos.Pulsar(f, "BAceptar"))
        Assert.True(Util.DarMensaje("Cálculo terminado"))
        Assert.Contains("Cálculo terminado", Dialogos.Vistos.Single)
        ' PIN: uno erróneo avisa y sigue preguntando; el bueno acepta
        Dialogos.AlAbrir(Of FUtilPin)(Sub(f)
                                          Dialogos.Poner(f, "TPin", "1111")
                                          Dialogos.Pulsar(f, "BAceptar")
                                      End Sub)
        ' The callbacks run in the order the windows open. The wrong PIN 1111 brings up a warning
        ' answered by this queued default, and then a second FUtilPin takes 2468.
        Dialogos.AlAbrirMensaje()
        Dialogos.AlAbrir(Of FUtilPin)(Sub(f)
                                          Dialogos.Poner(f, "TPin", "2468")
                                          Dialogos.Pulsar(f, "BAceptar")
                                      End Sub)
        Assert.True(Util.PreguntarPin("2468", "Borrar la obra"))
        ' Zero pending shows that all three queued callbacks ran. So the wrong PIN led to exactly
        ' one warning and one more ask.
        Assert.Equal(0, Dialogos.QuedanPendientes)
    End Sub

    ' StrInputBox: número, contraseña (oculta), fecha en el calendario; Cancelar deja la respuesta
    <Fact>
    Public Sub StrInputBox_NumeroClaveFechaYCancelar()
        ' r starts with a value so the final cancel can show that it keeps the last accepted
        ' answer.
        Dim r As String = "1"
        Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                             Dialogos.Poner(f, "TRespuesta", "12,5")
                                             Dialogos.Pulsar(f, "BAceptar")
                                         End Sub)
        Assert.True(Util.StrInputBox("Carga (kN)", r, True))
        ' The answer comes back exactly as typed, decimal comma included.
        Assert.Equal("12,5", r)
        Dim oculta As Boolean
        Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                             ' PasswordChar is read while the box is open. Any
                                             ' non-empty character means the typed text is hidden.
                                             oculta = Dialogos.Control(Of TextBox)(f, "TRespuesta").PasswordChar <> Nothing
                                             Dialogos.Poner(f, "TRespuesta", "secreto")
                                             Dialogos.Pulsar(f, "BAceptar")
                                         End Sub)
        Dim clave As String = ""
        Assert.True(Util.StrInputBox("Clave", clave, esPassword:=True))
        Assert.True(oculta)
        Assert.Equal("secreto", clave)
        Dialogos.AlAbrir(Of FrmPreguntarFecha)(Sub(f)
                                                   ' BMas moves the shown date forward by one day, so
                                                   ' accepting returns the day after the one passed in.
                                                   Dialogos.Pulsar(f, "BMas")
                                                   Dialogos.Pulsar(f, "BAceptar")
                                               End Sub)
        Dim fecha As String = "14/03/2026"
        Assert.True(Util.StrInputBox("Fecha de la obra", fecha, esFecha:=True))
        Assert.Equal("15/03/2026", fecha)
        Dim d As Date = #3/1/2026#
        ' Accepting without pressing anything leaves d as it was given.
        Dialogos.AlAbrir(Of FrmPreguntarFecha)(Sub(f) Dialogos.Pulsar(f, "BAceptar"))
        Assert.True(Util.MostrarCalendario(d))
        Assert.Equal(#3/1/2026#, d)
        Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f) Dialogos.Pulsar(f, "BCancelar"))
        ' Cancel makes the call return False, and r keeps '12,5' from the first ask.
        Assert.False(Util.StrInputBox("Carga (kN)", r, True))
        Assert.Equal("12,5", r)
    End Sub

    ' Archivo que abrir (varios, unidos con comas) y archivo que guardar, en los diálogos de archivo
    <Fact>
    Public Sub FormAbrirYGuardarArchivo()
        ' A folder with a GUID in its name keeps this run's files apart from any others.
        Dim carpeta = Path.Combine(Path.GetTempPath(), "mitevex_archivos_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(carpeta)
        File.WriteAllText(Path.Combine(carpeta, "a.txt"), "a")
        File.WriteAllText(Path.Combine(carpeta, "b.txt"), "b")
        Dim escribir = Sub(f As Windows.Forms.Form, texto As String)
                           ' The file name box is the first editable ComboBox, not a drop-down
                           ' list. The confirm button is found by its text, Open or Save, after
                           ' removing the '&' accelerator mark.
                           Dim nombre = Dialogos.Todos(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                           nombre.Text = texto
                           Dialogos.Todos(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save").PerformClick()
                       End Sub
        ' Both the open and the save dialog are registered under the form name DialogForm, and the
        ' same writer fills each one.
        Dialogos.AlAbrir("DialogForm", Sub(f) escribir(f, Path.Combine(carpeta, "a.txt")))
        Assert.Equal(Path.Combine(carpeta, "a.txt"), Util.FormAbrirArchivo("Abrir", "", "Texto|*.txt|"))
        Dialogos.AlAbrir("DialogForm", Sub(f) escribir(f, Path.Combine(carpeta, "nuevo.txt")))
        ' nuevo.txt does not exist, yet the save dialog still returns its full path.
        Assert.Equal(Path.Combine(carpeta, "nuevo.txt"), Util.FormGuardarArchivo("Guardar", "", "Texto|*.txt"))
    End Sub

    ' El formulario de correo se abre con los datos dados
    <Fact>
    Public Sub FormEnviarEmail_AbreElCorreoConSusDatos()
        Dim para As String = "", asunto As String = ""
        ' The To and Subject boxes are read before closing, so the form must already be filled
        ' from the call's arguments when it opens.
        Dialogos.AlAbrir(Of frmEmail)(Sub(f)
                                          para = Dialogos.Control(Of TextBox)(f, "TPara").Text
                                          asunto = Dialogos.Control(Of TextBox)(f, "TAsunto").Text
                                          f.Close()
                                      End Sub)
        ' The asserts below show that the third argument lands in TPara and the sixth in TAsunto.
        Assert.True(Util.FormEnviarEmail("obra@example.com", "127.0.0.1", "cliente@example.com", "", "", "Informe", "", "Adjunto el informe"))
        Assert.Equal("cliente@example.com", para)
        Assert.Equal("Informe", asunto)
    End Sub

    ' La posición y el tamaño de una ventana se guardan en la carpeta de datos del usuario y se recuperan
    <Fact>
    Public Sub PosicionDeVentana_SeGuardaYSeRecupera()
        ' The Manual start position keeps the given location, so the saved values are exactly
        ' 120,90 and 420x310.
        Dim f As New Windows.Forms.Form With {.Name = "FPruebaPosicion", .StartPosition = FormStartPosition.Manual, .Location = New Point(120, 90), .Size = New Size(420, 310)}
        f.Show()
        ' The form's Name plus the '_T' suffix make up the file name
        ' FormPosition_FPruebaPosicion_T.xml, which is checked at the end.
        Assert.True(Form.Posicion.Guardar(f, "_T"))
        f.Close()
        ' The second form has the same Name, so Recuperar reads the same file and must restore
        ' both location and size.
        Dim g As New Windows.Forms.Form With {.Name = "FPruebaPosicion", .StartPosition = FormStartPosition.Manual}
        g.Show()
        Assert.True(Form.Posicion.Recuperar(g, "_T"))
        Assert.Equal(New Point(120, 90), g.Location)
        Assert.Equal(New Size(420, 310), g.Size)
        g.Close()
        Assert.True(File.Exists(Path.Combine(EVROLIN.Sistema.Carpeta.datosUsuario, "FormPosition_FPruebaPosicion_T.xml")))
    End Sub

    ' Ayudas de listas: rellenar desde un DataTable, sumar, ordenar, elegir por id, copiar, guardar y leer el diseño
    <Fact>
    Public Sub Listas_RellenarSumarOrdenarCopiarYDiseño()
        Dim dt As New DataTable
        ' PRECIO is typed Double, so the column sum is numeric: 4 + 2.5 + 1 = 7.5.
        dt.Columns.Add("COD") : dt.Columns.Add("PRECIO", GetType(Double))
        dt.Rows.Add("B2", 4) : dt.Rows.Add("A1", 2.5) : dt.Rows.Add("C3", 1)
        Dim ventana As New Windows.Forms.Form
        Dim lv As New ListView With {.View = View.Details, .Name = "LVPrueba"}
        ventana.Controls.Add(lv)
        ventana.Show()
        Form.Control.LV.RellenaLV(lv, dt)
        Assert.Equal(3, lv.Items.Count)
        Assert.Equal(7.5, Form.Control.LV.SumaColumna(lv, 1))
        ' Sorting on column 0 in order 'A' puts A1 first, which leaves C3 at index 2.
        Form.Control.LV.Ordenar(lv, 0, False, "A")
        Assert.Equal("A1", lv.Items(0).Text)
        lv.Items(2).Selected = True
        ' SeleccionId returns the first-column text of the selected item, C3.
        Assert.Equal("C3", Form.Control.LV.SeleccionId(lv))
        Assert.True(Form.Control.LV.Copiar(lv, True, True))
        Assert.Contains("C3", Clipboard.GetText)
        ' The width is saved as 133, changed to 50 and then read back. Getting 133 again proves
        ' the layout was read from what was saved.
        lv.Columns(0).Width = 133
        Dim archivo As String = ""
        Assert.True(Form.Control.LV.LayoutGuardar(lv, "Prueba", archivo))
        lv.Columns(0).Width = 50
        Assert.True(Form.Control.LV.LayoutLeer(lv, "Prueba"))
        Assert.Equal(133, lv.Columns(0).Width)
        ventana.Close()
    End Sub

End Class
