''' <summary>
''' Preferencias (FPreferencias: unidades y formatos) y opciones de dibujo (FDibujo: colores y grosores),
''' guardadas en la sesión (My.Settings), y el dibujo de la estructura que las usa. Cada prueba deja
''' My.Settings como estaba.
''' </summary>
Public Class PreferenciasTests
    Implements IDisposable

    ''' <summary>
    ''' Snapshot of every setting's value, keyed by property name. The constructor fills it and
    ''' Dispose writes it back.
    ''' </summary>
    Private ReadOnly _Ajustes As New Dictionary(Of String, Object)

    Public Sub New()
        ' Antes de tocar STR: los separadores decimales (gl_SepDec) se toman de la cultura la primera vez.
        Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo("es-ES")
        ' xUnit creates a new instance for each test, so each test copies the settings as they
        ' stand just before it runs.
        For Each p As SettingsProperty In Global.STR.My.Settings.Properties
            _Ajustes(p.Name) = Global.STR.My.Settings(p.Name)
        Next
    End Sub

    ''' <summary>
    ''' Writes back each saved value and then calls Save, so the stored settings match the snapshot
    ''' even if a form saved its own changes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each a In _Ajustes
            Global.STR.My.Settings(a.Key) = a.Value
        Next
        Global.STR.My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Reads the sample frame file from the test output folder. The assertion fails the test if
    ''' reading returns False.
    ''' </summary>
    Private Shared Function Portico() As ClEstructura
        Dim Estr As New ClEstructura With {.NombreArchivo = Path.Combine(AppContext.BaseDirectory, "Portico.str")}
        Assert.True(ModLeerArchivo.LeerArchivoAscii(Estr))
        Return Estr
    End Function

    ''' <summary>
    ''' Zooms the whole structure to a 400×300 bitmap, draws it and counts the pixels whose full
    ''' ARGB value equals c.
    ''' </summary>
    Private Shared Function Pixeles(Estr As ClEstructura, c As Color) As Integer
        Using Imagen As New Bitmap(400, 300), SD = Graphics.FromImage(Imagen)
            Estr.ZoomTodo(Imagen.Width, Imagen.Height)
            Assert.True(Estr.DibujarTodo(SD))
            Dim n As Integer
            For x = 0 To Imagen.Width - 1
                For y = 0 To Imagen.Height - 1
                    If Imagen.GetPixel(x, y).ToArgb = c.ToArgb Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

    <Fact>
    Public Sub Preferencias_UnidadesFormatosYColoresQueUsaElDibujo()
        Dim Estr = Portico()
        Dim Fondo = Color.FromArgb(255, 250, 240, 200)
        Dim Barras = Color.FromArgb(255, 10, 120, 200)
        ' No pixel has the bar colour yet, so any later matches come from the new drawing option.
        Assert.Equal(0, Pixeles(Estr, Barras))

        Using F As New FPreferencias With {.Estructura = Estr}
            F.Show()
            ' The es-ES culture set in the constructor makes the "0.0" format give "5,0" for node
            ' 3's X of 5, as checked below.
            F.CoUdFuerza.Text = "t"
            F.TFmtDistancia.Text = "0.0"
            F.BAceptar.PerformClick()
        End Using
        Assert.Equal("t", Estr.Ud_Fza)
        Assert.Equal("t", Estr.Sesion.Ud_Fuerza)
        Assert.True(Estr.HayCambios)
        Assert.Equal("5,0", Format(Estr.ColNudos(3).X, Estr.Sesion.FmtDistancia))

        Using F As New FDibujo With {.Estr = Estr}
            F.Show()
            F.LColorFondo.BackColor = Fondo
            F.LColorBarras.BackColor = Barras
            F.TGrosorBarras.Text = "3"
            F.BCerrar.PerformClick()
        End Using
        Assert.Equal(Barras.ToArgb, Estr.Sesion.PlumaBarras.Color.ToArgb)
        ' More than half of the 120000 pixels, over 60000, must be the chosen background.
        Assert.True(Pixeles(Estr, Fondo) > 400 * 300 / 2, "El fondo es el color elegido")
        ' At least 300 pixels must have the bar colour, which fits bars drawn 3 pixels wide.
        Assert.True(Pixeles(Estr, Barras) > 3 * 100, "Las barras se dibujan con el color y el grosor elegidos")
    End Sub

    ''' <summary>Los datos que no valen no se aceptan: la ventana avisa y la estructura queda como estaba.</summary>
    <Theory>
    <InlineData("0", "kN", "puntos de interpolación")>
    <InlineData("30", "", "unidades de fuerza y de longitud")>
    Public Sub Preferencias_DatosNoValidosNoSeAceptan(Puntos As String, UdFuerza As String, Aviso As String)
        Dim Estr As New ClEstructura
        Dim UdAntes = Estr.Ud_Fza
        ' CerradorDialogos collects the text of the warnings shown. The form staying visible shows
        ' that the invalid data blocked acceptance.
        Using C As New CerradorDialogos, F As New FPreferencias With {.Estructura = Estr}
            F.Show()
            F.TNPuntos.Text = Puntos
            F.CoUdFuerza.Text = UdFuerza
            F.BAceptar.PerformClick()
            Assert.Contains(Aviso, C.Todo)
            Assert.True(F.Visible)
        End Using
        Assert.Equal(UdAntes, Estr.Ud_Fza)
        Assert.False(Estr.HayCambios)
    End Sub

    <Fact>
    Public Sub OpcionesDibujo_CancelarNoCambiaLaSesion()
        Dim Estr As New ClEstructura
        Dim Antes = Estr.Sesion.ColorBarras
        Using F As New FDibujo With {.Estr = Estr}
            F.Show()
            F.LColorBarras.BackColor = Color.FromArgb(255, 1, 2, 3)
            F.BCancelar.PerformClick()
        End Using
        ' ARGB values are compared because Color equality also compares names.
        Assert.Equal(Antes.ToArgb, Estr.Sesion.ColorBarras.ToArgb)
    End Sub

End Class
