''' <summary>
''' Sesión del programa: preferencias (formatos, unidades, colores, plumas, opciones de dibujo,
''' malla), guardadas en My.Settings las que tienen allí su valor "_", y los datos de la licencia.
''' Los datos de la licencia salen solo del mecanismo de licencias (ZalmeLix.ClSesion en
''' GestorLicencias); sin licencia la activación es la de demostración.
''' </summary>
Public Class ClSesion

#Region "Licencia"

    ''' <summary>
    ''' Licence manager for this session. It is created and given its program name in New, and no
    ''' shown member replaces it. ComprobarActivacion passes it straight to the activation module,
    ''' so every check runs against this one instance.
    ''' </summary>
    Private _GestorLicencias As ZalmeLix.ClSesion
    ''' <summary>
    ''' Starts at Demo, so Activacion reports the demonstration state until ComprobarActivacion has
    ''' run. The check is handed this field, not the read-only property, because the property has no
    ''' setter and only the field can receive the new state.
    ''' </summary>
    Private _Activacion As RenlaVan.ModActivacion.TipoActivacion = RenlaVan.ModActivacion.TipoActivacion.Demo

    ''' <summary>Sesión de ZalmeLix que comprueba la licencia de este equipo.</summary>
    Public ReadOnly Property GestorLicencias As ZalmeLix.ClSesion
        Get
            ' Returns the instance built in New, not a copy. Anything a caller sets on it is seen
            ' by later calls to ComprobarActivacion.
            Return _GestorLicencias
        End Get
    End Property

    ''' <summary>
    ''' Read-only from outside. The only shown way to change it is ComprobarActivacion, so callers
    ''' that need the current licence state must call that method first, or they read whatever the
    ''' last check (or the Demo default) left.
    ''' </summary>
    Public ReadOnly Property Activacion As RenlaVan.ModActivacion.TipoActivacion
        Get
            Return _Activacion
        End Get
    End Property

    ''' <summary>
    ''' Datos de la licencia: la aplicación (los compara ClEstructura.ComprobarClave) y el titular
    ''' (cabecera del .str y de los listados). Solo los rellena el mecanismo de licencias; en esta
    ''' versión ninguno los da y quedan vacíos.
    ''' </summary>
    Public ReadOnly Property Aplicacion As String = ""
    ''' <summary>
    ''' Read-only auto-property like Aplicacion. New does not assign it, so in the shown code it
    ''' keeps its initial value for the whole life of the session.
    ''' </summary>
    Public ReadOnly Property NumDigitosAp As String = ""
    ''' <summary>
    ''' Unlike Aplicacion and NumDigitosAp, the holder's name and company can be assigned from
    ''' outside the class, so any code holding the session can change what later appears in headers.
    ''' </summary>
    Public Property LicenciaNombre As String = ""
    Public Property LicenciaEmpresa As String = ""

    ''' <summary>
    ''' Pone en Activacion el estado que da el gestor de licencias (ModActivacion.ComprobarActivacion).
    ''' </summary>
    ''' <param name="Comprobar">True: consulta el registro del equipo. False: solo lee el producto de la sesión.</param>
    ''' <param name="MostrarPantallaRegistro">True: si no está activado, muestra la pantalla de acceso.</param>
    Public Function ComprobarActivacion(ByVal Comprobar As Boolean, ByVal MostrarPantallaRegistro As Boolean) As Boolean
        ' Passes the private fields rather than the properties, so the module works on the same
        ' manager instance and can write the activation state. The Boolean result comes unchanged
        ' from the module, and this method adds no handling of its own.
        Return RenlaVan.ModActivacion.ComprobarActivacion(_GestorLicencias, _Activacion, Comprobar, MostrarPantallaRegistro)
    End Function

#End Region

#Region "Formatos y unidades"

    ''' <summary>
    ''' Every property in this region reads and writes My.Settings directly, with no cached copy, so
    ''' a change is visible at once to every reader of the session. Nothing in this class saves the
    ''' settings, so writing only changes the in-memory value.
    ''' </summary>
    Public Property FmtEsfuerzos As String
        Get
            Return My.Settings._FmtEsfuerzos
        End Get
        Set(value As String)
            My.Settings._FmtEsfuerzos = value
        End Set
    End Property
    Public Property FmtDesplazamientos As String
        Get
            Return My.Settings._FmtDesplazamientos
        End Get
        Set(value As String)
            My.Settings._FmtDesplazamientos = value
        End Set
    End Property
    ''' <summary>
    ''' The settings key is plural (_FmtDistancias) while the property is singular; look for the key
    ''' by that name when editing the settings file.
    ''' </summary>
    Public Property FmtDistancia As String
        Get
            Return My.Settings._FmtDistancias
        End Get
        Set(value As String)
            My.Settings._FmtDistancias = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by the settings key _UdFza. The name differs from the property, so renaming either
    ''' side must keep this mapping.
    ''' </summary>
    Public Property Ud_Fuerza As String
        Get
            Return My.Settings._UdFza
        End Get
        Set(value As String)
            My.Settings._UdFza = value
        End Set
    End Property
    Public Property Ud_Longitud As String
        Get
            Return My.Settings._UdLongitud
        End Get
        Set(value As String)
            My.Settings._UdLongitud = value
        End Set
    End Property
    ''' <summary>
    ''' Stored exactly as given, with no range check, so zero or a negative count reaches whatever
    ''' code does the interpolation.
    ''' </summary>
    Public Property NPuntosInterpolacion As Integer
        Get
            Return My.Settings._NPuntosInterpolacion
        End Get
        Set(value As Integer)
            My.Settings._NPuntosInterpolacion = value
        End Set
    End Property
    ''' <summary>
    ''' Not backed by My.Settings: the language falls back to Español in every new ClSesion,
    ''' whatever was chosen in the previous run.
    ''' </summary>
    Public Property Idioma As Integer = ModEnum.Idioma.Español

#End Region

#Region "Colores"

    ''' <summary>
    ''' Colour setters only change the setting. The matching Pluma or Brocha property copies the
    ''' colour into its pen or brush the next time it is read, so no pen needs rebuilding after a
    ''' change.
    ''' </summary>
    Public Property ColorFondo As Color
        Get
            Return My.Settings._ColorFondo
        End Get
        Set(value As Color)
            My.Settings._ColorFondo = value
        End Set
    End Property
    Public Property ColorNudos As Color
        Get
            Return My.Settings._ColorNudos
        End Get
        Set(value As Color)
            My.Settings._ColorNudos = value
        End Set
    End Property
    Public Property ColorBarras As Color
        Get
            Return My.Settings._ColorBarras
        End Get
        Set(value As Color)
            My.Settings._ColorBarras = value
        End Set
    End Property
    Public Property ColorApoyos As Color
        Get
            Return My.Settings._ColorApoyos
        End Get
        Set(value As Color)
            My.Settings._ColorApoyos = value
        End Set
    End Property
    Public Property ColorMalla As Color
        Get
            Return My.Settings._ColorMalla
        End Get
        Set(value As Color)
            My.Settings._ColorMalla = value
        End Set
    End Property
    Public Property ColorEjes As Color
        Get
            Return My.Settings._ColorEjes
        End Get
        Set(value As Color)
            My.Settings._ColorEjes = value
        End Set
    End Property
    Public Property ColorSeleccion As Color
        Get
            Return My.Settings._ColorSeleccion
        End Get
        Set(value As Color)
            My.Settings._ColorSeleccion = value
        End Set
    End Property
    ''' <summary>
    ''' The property name is ColorEjesGloblales but it maps to the settings key _ColorEjesGlobales.
    ''' PlumaEjesGlobales reads it under the property name.
    ''' </summary>
    Public Property ColorEjesGloblales As Color
        Get
            Return My.Settings._ColorEjesGlobales
        End Get
        Set(value As Color)
            My.Settings._ColorEjesGlobales = value
        End Set
    End Property
    Public Property ColorEjesLocales As Color
        Get
            Return My.Settings._ColorEjesLocales
        End Get
        Set(value As Color)
            My.Settings._ColorEjesLocales = value
        End Set
    End Property
    Public Property ColorLey_N As Color
        Get
            Return My.Settings._ColorLey_N
        End Get
        Set(value As Color)
            My.Settings._ColorLey_N = value
        End Set
    End Property
    Public Property ColorLey_Q As Color
        Get
            Return My.Settings._ColorLey_Q
        End Get
        Set(value As Color)
            My.Settings._ColorLey_Q = value
        End Set
    End Property
    Public Property ColorLey_M As Color
        Get
            Return My.Settings._ColorLey_M
        End Get
        Set(value As Color)
            My.Settings._ColorLey_M = value
        End Set
    End Property
    Public Property ColorLey_T As Color
        Get
            Return My.Settings._ColorLey_T
        End Get
        Set(value As Color)
            My.Settings._ColorLey_T = value
        End Set
    End Property
    Public Property ColorLeyDeformada As Color
        Get
            Return My.Settings._ColorLeyDeformada
        End Get
        Set(value As Color)
            My.Settings._ColorLeyDeformada = value
        End Set
    End Property
    Public Property ColorLey_LI As Color
        Get
            Return My.Settings._ColorLey_LI
        End Get
        Set(value As Color)
            My.Settings._ColorLey_LI = value
        End Set
    End Property
    Public Property ColorCargasPuntuales As Color
        Get
            Return My.Settings._ColorCargasPuntuales
        End Get
        Set(value As Color)
            My.Settings._ColorCargasPuntuales = value
        End Set
    End Property
    Public Property ColorCargasRepartidas As Color
        Get
            Return My.Settings._ColorCargasRepartidas
        End Get
        Set(value As Color)
            My.Settings._ColorCargasRepartidas = value
        End Set
    End Property
    Public Property ColorCargasSuperficiales As Color
        Get
            Return My.Settings._ColorCargasSuperficiales
        End Get
        Set(value As Color)
            My.Settings._ColorCargasSuperficiales = value
        End Set
    End Property
    Public Property ColorSimboloDiagrama As Color
        Get
            Return My.Settings._ColorSimboloDiagrama
        End Get
        Set(value As Color)
            My.Settings._ColorSimboloDiagrama = value
        End Set
    End Property
    Public Property ColorNumeracionNudos As Color
        Get
            Return My.Settings._ColorNumeracionNudos
        End Get
        Set(value As Color)
            My.Settings._ColorNumeracionNudos = value
        End Set
    End Property
    Public Property ColorNumeracionBarras As Color
        Get
            Return My.Settings._ColorNumeracionBarras
        End Get
        Set(value As Color)
            My.Settings._ColorNumeracionBarras = value
        End Set
    End Property

#End Region

#Region "Plumas, brochas y fuente"
    ' Cada pluma es un único objeto de la sesión, con el color actual de su preferencia.
    Private _PlumaApoyos As New Pen(Color.Black)
    ''' <summary>
    ''' Every pen starts black. Its real colour is set only inside its getter, so reading the
    ''' private field directly would give a stale colour.
    ''' </summary>
    Private _PlumaBarras As New Pen(Color.Black)
    Private _PlumaCargasPuntuales As New Pen(Color.Black)
    Private _PlumaCargasRepartidas As New Pen(Color.Black)
    Private _PlumaCargasSuperficiales As New Pen(Color.Black)
    Private _PlumaEjes As New Pen(Color.Black)
    Private _PlumaEjesGlobales As New Pen(Color.Black)
    Private _PlumaEjesLocales As New Pen(Color.Black)
    Private _PlumaMalla As New Pen(Color.Black)
    Private _PlumaNudos As New Pen(Color.Black)
    Private _PlumaSeleccion As New Pen(Color.Black)
    Private _PlumaSimboloDiagrama As New Pen(Color.Black)
    Private _BrochaNumeracionNudos As New SolidBrush(Color.Black)
    ''' <summary>
    ''' Brushes for the node and bar numbers follow the same pattern as the pens: one shared object
    ''' whose colour is refreshed on each read.
    ''' </summary>
    Private _BrochaNumeracionBarras As New SolidBrush(Color.Black)

    ''' <summary>
    ''' Each read overwrites the pen's colour with the current preference and returns the same Pen
    ''' object. Callers must not dispose it or rely on changes they make to it, since the next read
    ''' returns that same object with its colour set again.
    ''' </summary>
    Public ReadOnly Property PlumaApoyos As Pen
        Get
            _PlumaApoyos.Color = ColorApoyos
            Return _PlumaApoyos
        End Get
    End Property
    Public ReadOnly Property PlumaBarras As Pen
        Get
            _PlumaBarras.Color = ColorBarras
            Return _PlumaBarras
        End Get
    End Property
    Public ReadOnly Property PlumaCargasPuntuales As Pen
        Get
            _PlumaCargasPuntuales.Color = ColorCargasPuntuales
            Return _PlumaCargasPuntuales
        End Get
    End Property
    Public ReadOnly Property PlumaCargasRepartidas As Pen
        Get
            _PlumaCargasRepartidas.Color = ColorCargasRepartidas
            Return _PlumaCargasRepartidas
        End Get
    End Property
    Public ReadOnly Property PlumaCargasSuperficiales As Pen
        Get
            _PlumaCargasSuperficiales.Color = ColorCargasSuperficiales
            Return _PlumaCargasSuperficiales
        End Get
    End Property
    Public ReadOnly Property PlumaEjes As Pen
        Get
            _PlumaEjes.Color = ColorEjes
            Return _PlumaEjes
        End Get
    End Property
    Public ReadOnly Property PlumaEjesGlobales As Pen
        Get
            ' Colour comes from ColorEjesGloblales, which reads the _ColorEjesGlobales setting.
            _PlumaEjesGlobales.Color = ColorEjesGloblales
            Return _PlumaEjesGlobales
        End Get
    End Property
    Public ReadOnly Property PlumaEjesLocales As Pen
        Get
            _PlumaEjesLocales.Color = ColorEjesLocales
            Return _PlumaEjesLocales
        End Get
    End Property
    Public ReadOnly Property PlumaMalla As Pen
        Get
            _PlumaMalla.Color = ColorMalla
            Return _PlumaMalla
        End Get
    End Property
    Public ReadOnly Property PlumaNudos As Pen
        Get
            _PlumaNudos.Color = ColorNudos
            Return _PlumaNudos
        End Get
    End Property
    Public ReadOnly Property PlumaSeleccion As Pen
        Get
            _PlumaSeleccion.Color = ColorSeleccion
            Return _PlumaSeleccion
        End Get
    End Property
    Public ReadOnly Property PlumaSimboloDiagrama As Pen
        Get
            _PlumaSimboloDiagrama.Color = ColorSimboloDiagrama
            Return _PlumaSimboloDiagrama
        End Get
    End Property
    ''' <summary>
    ''' Typed as Brush but backed by a SolidBrush, because only SolidBrush exposes Color. The getter
    ''' needs that to apply ColorNumeracionNudos before returning.
    ''' </summary>
    Public ReadOnly Property BrochaNumeracionNudos As Brush
        Get
            _BrochaNumeracionNudos.Color = ColorNumeracionNudos
            Return _BrochaNumeracionNudos
        End Get
    End Property
    Public ReadOnly Property BrochaNumeracionBarras As Brush
        Get
            _BrochaNumeracionBarras.Color = ColorNumeracionBarras
            Return _BrochaNumeracionBarras
        End Get
    End Property

    ''' <summary>
    ''' Not stored in My.Settings. Each ClSesion creates its own Arial 8 font, and a new font
    ''' assigned here lasts only for this session.
    ''' </summary>
    Public Property FuenteDefecto As Font = New Font("Arial", 8)

    ''' <summary>
    ''' Kept apart from PlumaBarras, whose getter sets only the colour. The stroke width therefore
    ''' depends on the code that reads this value, not on the pen.
    ''' </summary>
    Public Property GrosorBarras As Single
        Get
            Return My.Settings._GrosorBarras
        End Get
        Set(value As Single)
            My.Settings._GrosorBarras = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by the settings key _GrosorBarrasSeleccion, not _GrosorBarrasSel.
    ''' </summary>
    Public Property GrosorBarrasSel As Single
        Get
            Return My.Settings._GrosorBarrasSeleccion
        End Get
        Set(value As Single)
            My.Settings._GrosorBarrasSeleccion = value
        End Set
    End Property

#End Region

#Region "Opciones de dibujo"

    ''' <summary>
    ''' Display switches, each tied to a My.Settings key of the same name with a leading underscore.
    ''' Exceptions are marked where they appear.
    ''' </summary>
    Public Property DibujarNudos As Boolean
        Get
            Return My.Settings._DibujarNudos
        End Get
        Set(value As Boolean)
            My.Settings._DibujarNudos = value
        End Set
    End Property
    Public Property DibujarNumeracionNudos As Boolean
        Get
            Return My.Settings._DibujarNumeracionNudos
        End Get
        Set(value As Boolean)
            My.Settings._DibujarNumeracionNudos = value
        End Set
    End Property
    Public Property DibujarApoyos As Boolean
        Get
            Return My.Settings._DibujarApoyos
        End Get
        Set(value As Boolean)
            My.Settings._DibujarApoyos = value
        End Set
    End Property
    Public Property DibujarZapatas As Boolean
        Get
            Return My.Settings._DibujarZapatas
        End Get
        Set(value As Boolean)
            My.Settings._DibujarZapatas = value
        End Set
    End Property
    ''' <summary>
    ''' Plain auto-property with no settings key: it is False in every new session, unlike the
    ''' switches around it.
    ''' </summary>
    Public Property DibujarZapatasPorTipos As Boolean
    Public Property DibujarEjesGlobales As Boolean
        Get
            Return My.Settings._DibujarEjesGlobales
        End Get
        Set(value As Boolean)
            My.Settings._DibujarEjesGlobales = value
        End Set
    End Property
    Public Property DibujarEjesLocales As Boolean
        Get
            Return My.Settings._DibujarEjesLocales
        End Get
        Set(value As Boolean)
            My.Settings._DibujarEjesLocales = value
        End Set
    End Property
    Public Property DibujarBarras As Boolean
        Get
            Return My.Settings._DibujarBarras
        End Get
        Set(value As Boolean)
            My.Settings._DibujarBarras = value
        End Set
    End Property
    Public Property DibujarNumeracionBarras As Boolean
        Get
            Return My.Settings._DibujarNumeracionBarras
        End Get
        Set(value As Boolean)
            My.Settings._DibujarNumeracionBarras = value
        End Set
    End Property
    Public Property DibujarNombreBarras As Boolean
        Get
            Return My.Settings._DibujarNombreBarras
        End Get
        Set(value As Boolean)
            My.Settings._DibujarNombreBarras = value
        End Set
    End Property
    Public Property DibujarSecciones As Boolean
        Get
            Return My.Settings._DibujarSecciones
        End Get
        Set(value As Boolean)
            My.Settings._DibujarSecciones = value
        End Set
    End Property
    ''' <summary>
    ''' Also a plain auto-property: starts False in every session and is not remembered between
    ''' runs.
    ''' </summary>
    Public Property DibujarSeccionesForma As Boolean
    Public Property DibujarMateriales As Boolean
        Get
            Return My.Settings._DibujarMateriales
        End Get
        Set(value As Boolean)
            My.Settings._DibujarMateriales = value
        End Set
    End Property
    Public Property DibujarAnchoTributario As Boolean
        Get
            Return My.Settings._DibujarAnchoTributario
        End Get
        Set(value As Boolean)
            My.Settings._DibujarAnchoTributario = value
        End Set
    End Property
    Public Property DibujarSimboloDiagrama As Boolean
        Get
            Return My.Settings._DibujarSimboloDiagrama
        End Get
        Set(value As Boolean)
            My.Settings._DibujarSimboloDiagrama = value
        End Set
    End Property
    Public Property DibujarRotulas As Boolean
        Get
            Return My.Settings._DibujarRotulas
        End Get
        Set(value As Boolean)
            My.Settings._DibujarRotulas = value
        End Set
    End Property
    Public Property DibujarRotulasExcentricidad As Boolean
        Get
            Return My.Settings._DibujarRotulasExcentricidad
        End Get
        Set(value As Boolean)
            My.Settings._DibujarRotulasExcentricidad = value
        End Set
    End Property
    Public Property DibujarCargas As Boolean
        Get
            Return My.Settings._DibujarCargas
        End Get
        Set(value As Boolean)
            My.Settings._DibujarCargas = value
        End Set
    End Property
    ''' <summary>
    ''' The six load-drawing scales are stored as Double with no validation, so zero or negative
    ''' values pass straight through to the drawing code.
    ''' </summary>
    Public Property DibujarCargasEscalaP1 As Double
        Get
            Return My.Settings._DibujarCargasEscalaP1
        End Get
        Set(value As Double)
            My.Settings._DibujarCargasEscalaP1 = value
        End Set
    End Property
    Public Property DibujarCargasEscalaP2 As Double
        Get
            Return My.Settings._DibujarCargasEscalaP2
        End Get
        Set(value As Double)
            My.Settings._DibujarCargasEscalaP2 = value
        End Set
    End Property
    Public Property DibujarCargasEscalaR1 As Double
        Get
            Return My.Settings._DibujarCargasEscalaR1
        End Get
        Set(value As Double)
            My.Settings._DibujarCargasEscalaR1 = value
        End Set
    End Property
    Public Property DibujarCargasEscalaR2 As Double
        Get
            Return My.Settings._DibujarCargasEscalaR2
        End Get
        Set(value As Double)
            My.Settings._DibujarCargasEscalaR2 = value
        End Set
    End Property
    Public Property DibujarCargasEscalaS1 As Double
        Get
            Return My.Settings._DibujarCargasEscalaS1
        End Get
        Set(value As Double)
            My.Settings._DibujarCargasEscalaS1 = value
        End Set
    End Property
    Public Property DibujarCargasEscalaS2 As Double
        Get
            Return My.Settings._DibujarCargasEscalaS2
        End Get
        Set(value As Double)
            My.Settings._DibujarCargasEscalaS2 = value
        End Set
    End Property

#End Region

#Region "Entrada gráfica"

    ''' <summary>Coordenada del eje normal al plano de trabajo.</summary>
    Public Property CoordenadaFija As Double
    ''' <summary>
    ''' One ClMalla per session, created with that class's own defaults (step 1, limits 0 to 10,
    ''' automatic limits). Its properties are not in My.Settings, so grid choices start again with
    ''' each new ClSesion.
    ''' </summary>
    Public Property Malla As New ClMalla

    ''' <summary>Radio de captura del puntero, en mm.</summary>
    Public Property RadioAccion_mm As Double
        Get
            ' The setter narrows the value to Single before storing it, so reading it back may not
            ' give the exact Double that was written.
            Return My.Settings._RadioSeleccion_mm
        End Get
        Set(value As Double)
            ' Narrowing example: writing 0.1 stores the nearest Single, and reading back gives
            ' about 0.100000001490116 rather than 0.1.
            My.Settings._RadioSeleccion_mm = CSng(value)
        End Set
    End Property
    ''' <summary>El mismo radio en píxeles de pantalla (96 ppp).</summary>
    Public ReadOnly Property RadioAccion_px As Single
        Get
            ' Converts millimetres to pixels at a fixed 96 pixels per inch with 25.4 mm per inch,
            ' whatever the real screen density. For example, 5 mm gives 5 × 96 / 25.4 ≈ 18.8976
            ' px, then rounded to Single.
            Return CSng(RadioAccion_mm * 96 / 25.4)
        End Get
    End Property

#End Region

#Region "P-Delta"
    ''' <summary>
    ''' The P-Delta values are session-only auto-properties with no settings backing. The two limits
    ''' start at zero and the cancel flag at False in every new ClSesion.
    ''' </summary>
    Public Property PDeltaMaxUy As Double
    Public Property PDeltaMaxUz As Double
    Public Property PDeltaCancelar As Boolean
#End Region

    ''' <summary>
    ''' Field initialisers, including the black pens and the default ClMalla, run before this body.
    ''' The manager therefore exists and has its program name before any call to ComprobarActivacion
    ''' can use it.
    ''' </summary>
    Public Sub New()
        _GestorLicencias = New ZalmeLix.ClSesion
        ' The program name is set once here, and no other shown member of the class changes it.
        _GestorLicencias.Programa = "STR"
    End Sub

End Class
