''' <summary>
''' Interfaz del editor de informes: lo que ClassSelraTra ofrece a quien escribe un informe.
''' </summary>
Public Interface iClassSelraTra
    ''' <summary>
    ''' These are plain values for the title, header, footer and logo. Their layout depends entirely
    ''' on the implementing class.
    ''' </summary>
    Property TituloNombre As String
    Property TituloDescripcion As String
    Property TituloFecha As String
    Property ColocarMarco As Boolean
    Property PiePaginaDerecha As String
    Property PiePaginaIzquierda As String
    Property PiePaginaCentro As String
    Property RutaLogo As String
    Property CabeceraTexto1 As String
    Property CabeceraTexto2 As String
    Property CabeceraTexto3 As String
    Property CabeceraTexto4 As String
    Property MostrarLogo As Boolean
    Property CabeceraPagina As String

    Function MostrarEditor(Optional Archivo As String = "") As Boolean
    Function IniciarEditor() As Boolean
    Function AgregarLinea(ByVal Linea As String, Optional Fuente As Font = Nothing) As Boolean
    Function AgregarTexto(ByVal Texto As String) As Boolean
    ''' <summary>
    ''' One overload places the bitmap at a point on a given page. The other appends it with an
    ''' optional size.
    ''' </summary>
    Function AgregarImagen(ByVal Imagen As Bitmap, ByVal Pagina As Integer, ByVal Punto As Point) As Boolean
    Function AgregarImagen(ByVal Imagen As Bitmap, Optional TamaImagen As Size = Nothing) As Boolean
    Function DimeLaUltimaFechaDelPC() As Date
End Interface
