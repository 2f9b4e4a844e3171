' Wraps a report form so it can be used in one of two ways: staged, where content is built on one
' kept form before it is shown, or one-off, where a new form opens a file directly. StrEd and
' _EditorIniciado are the shared state. IniciarEditor must be called before any Agregar method, or
' the call on an empty StrEd throws. Every public method catches its own exceptions and shows them
' instead of passing them on, so a failure returns False or a default value.
Imports MITEVEX
Imports EVROLIN

''' <summary>
''' Wraps FSelraTra. IniciarEditor creates one staged form, the Agregar methods fill it, and
''' MostrarEditor copies these properties to it, shows it and disposes it.
''' </summary>
Public Class ClassSelraTra
    Implements iClassSelraTra

    Public Property TituloNombre As String Implements iClassSelraTra.TituloNombre
    Public Property TituloDescripcion As String Implements iClassSelraTra.TituloDescripcion
    Public Property TituloFecha As String Implements iClassSelraTra.TituloFecha
    Public Property ColocarMarco As Boolean Implements iClassSelraTra.ColocarMarco
    Public Property PiePaginaDerecha As String Implements iClassSelraTra.PiePaginaDerecha
    Public Property PiePaginaIzquierda As String Implements iClassSelraTra.PiePaginaIzquierda
    Public Property PiePaginaCentro As String Implements iClassSelraTra.PiePaginaCentro
    Public Property RutaLogo As String Implements iClassSelraTra.RutaLogo
    Public Property CabeceraTexto1 As String Implements iClassSelraTra.CabeceraTexto1
    Public Property CabeceraTexto2 As String Implements iClassSelraTra.CabeceraTexto2
    Public Property CabeceraTexto3 As String Implements iClassSelraTra.CabeceraTexto3
    Public Property CabeceraTexto4 As String Implements iClassSelraTra.CabeceraTexto4
    Public Property MostrarLogo As Boolean Implements iClassSelraTra.MostrarLogo
    Public Property CabeceraPagina As String Implements iClassSelraTra.CabeceraPagina

    ''' <summary>
    ''' Only valid while _EditorIniciado is True, because MostrarEditor disposes it. Each new batch
    ''' of Agregar calls therefore needs another IniciarEditor call first.
    ''' </summary>
    Private StrEd As FSelraTra
    Private _EditorIniciado As Boolean
    Public Function MostrarEditor(Optional Archivo As String = "") As Boolean Implements iClassSelraTra.MostrarEditor


        'Mostrar editor con un archivo... 
        Try
            ' The staged path ignores Archivo. The one-off path copies none of the header, footer
            ' or logo properties and only passes the file name.
            If _EditorIniciado Then
                StrEd.colocarMarco = ColocarMarco
                StrEd.tituloNombre = TituloNombre
                StrEd.tituloDescripcion = TituloDescripcion
                StrEd.tituloFecha = TituloFecha
                StrEd.PiePaginaIzquierda = PiePaginaIzquierda
                StrEd.PiePaginaCentro = PiePaginaCentro
                StrEd.piePaginaDerecha = PiePaginaDerecha
                StrEd.CabeceraPagina = CabeceraPagina
                StrEd.MostrarLogo = MostrarLogo
                StrEd.RutaLogo = RutaLogo
                StrEd.CabeceraTexto1 = CabeceraTexto1
                StrEd.CabeceraTexto2 = CabeceraTexto2
                StrEd.CabeceraTexto3 = CabeceraTexto3
                StrEd.CabeceraTexto4 = CabeceraTexto4


                StrEd.ShowDialog()
                StrEd.Dispose()

                ' Clearing the flag makes the next IniciarEditor build a fresh form instead of
                ' keeping the disposed one.
                _EditorIniciado = False

            Else
                Dim EditorTemp As New FSelraTra

                EditorTemp.nombreArchivoInicial = Archivo

                EditorTemp.ShowDialog()
                EditorTemp.Dispose()
            End If
            Return True
        Catch ex As Exception
            ' After the message, control reaches End Function, so the caller gets False.
            MsgBox("SelraTra.MostrarArchivo(): " & vbNewLine & ex.ToString)
        End Try


    End Function

    Public Function IniciarEditor() As Boolean Implements iClassSelraTra.IniciarEditor
        'Inicia el editor...
        Try
            ' Repeated calls keep the existing form and whatever has already been added to it.
            If Not _EditorIniciado Then
                StrEd = New FSelraTra
                _EditorIniciado = True
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Public Function AgregarLinea(ByVal Linea As String, Optional Fuente As Font = Nothing) As Boolean Implements iClassSelraTra.AgregarLinea
        Try

            ' Passes on the form's own result. If StrEd is Nothing, the exception is shown and
            ' False is returned.
            Return StrEd.AgregarLinea(Linea, Fuente)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Public Function AgregarTexto(ByVal Texto As String) As Boolean Implements iClassSelraTra.AgregarTexto
        Try

            Return StrEd.AgregarTexto(Texto)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Public Function AgregarImagen(ByVal Imagen As Bitmap, ByVal Pagina As Integer, ByVal Punto As Point) As Boolean Implements iClassSelraTra.AgregarImagen
        Try
            Return StrEd.AgregarImagen(Imagen, Pagina, Punto)

        Catch ex As Exception
            ' The error goes through Util.MostrarError rather than MsgBox, and the function then
            ' returns False.
            Util.MostrarError(ex, "")

        End Try
    End Function

    Public Function AgregarImagen(ByVal Imagen As Bitmap, Optional TamaImagen As Size = Nothing) As Boolean Implements iClassSelraTra.AgregarImagen
        Try
            ' An omitted size is 0x0, and comparing with Nothing compares with zero, so both sides
            ' must be nonzero. Size(200,100) produces a new 200x100 copy, while Size(200,0) keeps
            ' the original bitmap.
            If TamaImagen.Width <> Nothing And TamaImagen.Height <> Nothing Then
                Imagen = New Bitmap(Imagen, TamaImagen)
            End If
            'Agregar imagen no hay punto... 
            StrEd.AgregarImagen(Imagen)
            ' Returns True whatever StrEd.AgregarImagen reports, unlike the positioned overload,
            ' which passes the result on.
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")

        End Try
    End Function

    Public Function DimeLaUltimaFechaDelPC() As Date Implements iClassSelraTra.DimeLaUltimaFechaDelPC
        'Mandar la ultima fecha del usuario...
        Try
            ' If reading this fails, the message is shown and the function returns the default
            ' Date.
            Return EVROLIN.Sistema.ultimaFechaPC
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Function

End Class
