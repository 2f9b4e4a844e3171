Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Lo que comparten las pruebas de STR: modelos .str escritos a mano, leídos con
''' ModLeerArchivo.LeerArchivoAscii, el cálculo de FCalcular (lo que sigue a la comprobación de la
''' clave en ClEstructura.Calcular) y las ventanas modales que el código abre.
''' </summary>
Public Module Apoyo

    Public Sub Cultura()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
    End Sub

    Public Function CarpetaTemporal() As String
        Dim c As String = Path.Combine(Path.GetTempPath(), "str_pruebas_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(c)
        Return c
    End Function

    ''' <summary>
    ''' Modelo 3D (6 gdl por nudo) en kN y m, con un acero (E = 2,1e8, G = 8,1e7) y una sección
    ''' (A = 0,01, Iy = Iz = J = 1e-4). Cada parte es el texto de su bloque.
    ''' </summary>
    Public Function Modelo(Nudos As String, Barras As String, Apoyos As String, Cargas As String,
                           Optional Otros As String = "", Optional Inercia As String = "0.0001", Optional NPI As Integer = 10) As String
        Dim s As New List(Of String) From {
            "C     Modelo de prueba", "",
            "* STR.VERSION", "    1-0-0-0", "",
            "* PROJECT.NAME", "    Pruebas", "    Modelo", "",
            "* STRUCTURE.DOF", "    1    2    3    4    5    6", "",
            "* STRUCTURE.RELEASES", "    1    1    1    1    1    1", "",
            "* STRUCTURE.SHEAR_DEFORMATION", "    0", "",
            "* STRUCTURE.FORCE_UNIT", "    kN", "",
            "* STRUCTURE.LENGHT_UNIT", "    m", "",
            "* STRUCTURE.N_MEMBER_DIVISIONS", "    " & NPI, "",
            "* MATERIALS.FORCE_UNIT", " kN", "",
            "* MATERIALS.LENGHT_UNIT", " m", "",
            "* MATERIALS",
            "> MATERIAL E RO MU TERM G NAME",
            "  1 210000000 78.5 0.3 0.000012 81000000 Acero", "",
            "* SECTIONS",
            ">SECTION ID A I1 I2 J UD_L UD_LV UD_FZA MATERIAL K NO_CALC NAME FAMILY",
            " 1 S1 0.01 " & Inercia & " " & Inercia & " 0.0001 m - kN 1 1.2 0 Perfil _", "",
            "* NODES", ">NODE X Y Z", Nudos, "",
            "* MEMBERS", ">MEMBER FROM TO SECTION MATERIAL", Barras, "",
            "* FIXED.SUPPORTS", Apoyos, "",
            "* LOADS", Cargas, "",
            Otros}
        Return String.Join(vbCrLf, s) & vbCrLf
    End Function

    ''' <summary>Escribe el texto en un .str y lo lee como lo hace el programa al abrirlo.</summary>
    Public Function LeerModelo(Texto As String) As ClEstructura
        Cultura()
        Dim Archivo As String = Path.Combine(CarpetaTemporal(), "modelo.str")
        File.WriteAllText(Archivo, Texto)
        Dim E As New ClEstructura
        E.NombreArchivo = Archivo
        Assert.True(ModLeerArchivo.LeerArchivoAscii(E))
        Return E
    End Function

    ''' <summary>
    ''' El cálculo que abre ClEstructura.Calcular tras la clave: FCalcular calcula al mostrarse y se
    ''' cierra solo si no tiene nada que decir; si lista avisos, la prueba los recoge y la cierra.
    ''' Devuelve los avisos.
    ''' </summary>
    Public Function Calcular(E As ClEstructura) As List(Of String)
        ModGlobal.Fase = 0
        Return AbrirCalculo(E, Nothing)
    End Function

    Public Function AbrirCalculo(E As ClEstructura, F As FCalcular) As List(Of String)
        Dim Avisos As New List(Of String)
        If F Is Nothing Then F = New FCalcular With {.Estr = E}
        ' Bajo Xvfb FCalcular calcula al mostrarse; este manejador va detrás del suyo
        AddHandler F.Shown, Sub()
                                    Dim l = DirectCast(F.Controls.Find("l_error", True)(0), ListBox)
                                    For Each a In l.Items
                                        If CStr(a) <> "" AndAlso Not Avisos.Contains(CStr(a)) Then Avisos.Add(CStr(a))
                                    Next
                                    If Not F.IsDisposed AndAlso F.Visible Then F.BeginInvoke(Sub() F.Close())
                                End Sub
        F.ShowDialog()
        F.Dispose()
        ' Lo que hace ClEstructura.Calcular al cerrarse el cálculo sin cancelar
        If Not E.cancelarCalculo Then E.EstaCalculada = True
        Return Avisos
    End Function

    ''' <summary>Esfuerzo Ley (1 Nx ... 6 Mz) de la hipótesis simple Est en la barra Ib, a X de su nudo inicial.</summary>
    Public Function Esfuerzo(E As ClEstructura, Est As Integer, Ley As Integer, Ib As Integer, X As Double) As Double
        Dim VMax, VMin As Double
        Assert.True(E.DimeValorEsfuerzoPunto(VMax, VMin, 0, Est, Ley, Ib, X))
        Return VMax
    End Function

    Public Function Reaccion(E As ClEstructura, Nudo As Integer, Gdl As Integer, Optional Est As Integer = 1, Optional Tipo As Integer = 0) As Double
        Dim R As Double
        E.CalcReaccion(Nudo, Gdl, Tipo, Est, R)
        Return R
    End Function

#Region "Ventanas modales"

    ''' <summary>Llama a un método privado del formulario: el código que hay detrás de un diálogo de archivo.</summary>
    Public Function Llamar(obj As Object, Metodo As String, ParamArray Args() As Object) As Object
        Return obj.GetType.GetMethod(Metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(obj, Args)
    End Function

#End Region

End Module
