' Holds named page-extraction templates, each with a name, up to four coordinate fields, a page
' range and folder and file names. The collection keeps them in a list and persists the whole list
' as one XML file under the user data folder. __LeerConfiguracion loads that file, and the XML
' serializer calls Add for each stored item. While it loads, the shared _cargando flag stops Add
' from asking for a name. __Campo stores coordinates in the form that __PdfRectangulo.__A_pdf
' produces, converts them back through __A_cm, and turns them into a PdfRectangle or
' semicolon-separated text.
Imports DevExpress.Pdf
Imports DevExpress.XtraEditors
Imports TallaVik

<Serializable()>
Public Class __PlantillaExtraerPaginas
    Public Property Plantilla As String

    Public Property Campo1 As __Campo
    Public Property Campo2 As __Campo
    Public Property Campo3 As __Campo
    Public Property Campo4 As __Campo

    Public Property DesdePagina As Integer
    Public Property HastaPagina As Integer

    Public Property NombreCarpeta As String
    Public Property NombreArchivo As String
End Class

<Serializable()>
Public Class __ColPlantillaExtraerPaginas
    Implements Generic.ICollection(Of __PlantillaExtraerPaginas)
    ''' <summary>
    ''' Backing list, in insertion order; a replaced template moves to the end.
    ''' </summary>
    Private _col As Generic.List(Of __PlantillaExtraerPaginas)
    ''' <summary>
    ''' Shared by every instance, so it is only true while __LeerConfiguracion is inside
    ''' Deserialize.
    ''' </summary>
    Private Shared _cargando As Boolean

    ''' <summary>
    ''' A public parameterless constructor is required by XmlSerializer.
    ''' </summary>
    Public Sub New()
        _col = New Generic.List(Of __PlantillaExtraerPaginas)
    End Sub

    Public Shared ReadOnly Property __ArchivoConfiguracion As String
        Get
            Return EVROLIN.Sistema.Carpeta.datosUsuarioRaiz & "\ExtractPagesTemplatesSetup.xml"
        End Get
    End Property
    ReadOnly Property ArchivoConfiguracion As String
        Get
            Return __ArchivoConfiguracion
        End Get
    End Property

    ''' <summary>
    ''' Overwrites the file with the whole collection; write errors propagate to the caller, and the
    ''' method only ever returns True.
    ''' </summary>
    Public Function GuardarConfiguracion() As Boolean
        Dim serializer As New System.Xml.Serialization.XmlSerializer(Me.GetType)
        Using writer As New IO.StreamWriter(ArchivoConfiguracion)
            serializer.Serialize(writer, Me)
            writer.Close()
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Returns a new empty collection when the file is missing or when reading fails; a failure is
    ''' reported through Util.MostrarError first.
    ''' </summary>
    Public Shared Function __LeerConfiguracion() As __ColPlantillaExtraerPaginas
        Try
            Dim archivo As String = __ArchivoConfiguracion
            'Si el archivo de configuración existe
            If IO.File.Exists(archivo) Then
                Dim result As New __ColPlantillaExtraerPaginas

                'Se define un serializador de tipo del objeto
                Dim serializer As New System.Xml.Serialization.XmlSerializer(result.GetType)
                'Se lee el archivo XML de configuracion
                Using fs As New IO.FileStream(archivo, IO.FileMode.Open)
                    ' Deserialize fills the collection through Add, so this flag keeps Add from
                    ' opening an InputBox for items saved with an empty name.
                    _cargando = True
                    Try
                        result = CType(serializer.Deserialize(fs), __ColPlantillaExtraerPaginas)
                    Finally
                        _cargando = False
                    End Try
                    fs.Close()
                End Using
                Return result
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

        Return New __ColPlantillaExtraerPaginas
    End Function

    ''' <summary>
    ''' The leading empty entry lets the combo show no template; names then follow in list order.
    ''' </summary>
    Public Function RellenaCombo(combo As ComboBoxEdit) As Boolean
        combo.Properties.Items.Clear()
        combo.Properties.Items.Add("")

        For Each _obj In _col
            combo.Properties.Items.Add(_obj.Plantilla)
        Next

        Return True
    End Function

    ReadOnly Property Count As Integer Implements ICollection(Of __PlantillaExtraerPaginas).Count
        Get
            Return _col.Count
        End Get
    End Property

    ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of __PlantillaExtraerPaginas).IsReadOnly
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Plantilla must not be Nothing, because Trim is called on it. Names are unique ignoring case.
    ''' For example, adding "Facturas" while "FACTURAS" exists removes the old item and appends the
    ''' new one.
    ''' </summary>
    Public Sub Add(item As __PlantillaExtraerPaginas) Implements ICollection(Of __PlantillaExtraerPaginas).Add
        item.Plantilla = item.Plantilla.Trim
        ' An empty name is only prompted for outside loading; if the prompt is cancelled, an empty
        ' name is stored.
        If item.Plantilla = "" AndAlso Not _cargando Then
            item.Plantilla = InputBox("Nombre")
        End If

        If Existe(item.Plantilla) Then
            Remove(Plantilla(item.Plantilla))
        End If
        _col.Add(item)
    End Sub

    ''' <summary>
    ''' Compares upper-cased names and returns the first match, or Nothing when no name matches.
    ''' </summary>
    Public Function Plantilla(nombre As String) As __PlantillaExtraerPaginas
        For Each _obj In _col
            If nombre.ToUpper = _obj.Plantilla.ToUpper Then
                Return _obj
            End If
        Next
        Return Nothing
    End Function

    Public Function Existe(nombre As String) As Boolean
        Dim encontrada As __PlantillaExtraerPaginas = Me.Plantilla(nombre)


        If encontrada Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Sub Clear() Implements ICollection(Of __PlantillaExtraerPaginas).Clear
        _col.Clear()
    End Sub

    ''' <summary>
    ''' Writes sequentially from arrayIndex and relies on the array bounds check if the array is too
    ''' short.
    ''' </summary>
    Public Sub CopyTo(array() As __PlantillaExtraerPaginas, arrayIndex As Integer) Implements ICollection(Of __PlantillaExtraerPaginas).CopyTo
        For Each _obj In _col
            array(arrayIndex) = _obj
            arrayIndex += 1
        Next
    End Sub

    ''' <summary>
    ''' Matches by object identity, not by name; use Existe to check for a name.
    ''' </summary>
    Public Function Contains(item As __PlantillaExtraerPaginas) As Boolean Implements ICollection(Of __PlantillaExtraerPaginas).Contains
        For Each _obj In _col
            If _obj Is item Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' The template class does not override Equals, so List.Remove also matches by reference.
    ''' </summary>
    Public Function Remove(item As __PlantillaExtraerPaginas) As Boolean Implements ICollection(Of __PlantillaExtraerPaginas).Remove
        Return _col.Remove(item)
    End Function

    Public Function GetEnumerator() As Generic.IEnumerator(Of __PlantillaExtraerPaginas) Implements Generic.IEnumerable(Of __PlantillaExtraerPaginas).GetEnumerator
        Return _col.GetEnumerator
    End Function

    Private Function IEnumerable_GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _col.GetEnumerator
    End Function
End Class

<Serializable()>
Public Class __Campo
    Public Property Nombre As String
    Public Property X1 As Double
    Public Property Y1 As Double
    Public Property X2 As Double
    Public Property Y2 As Double

    Public Sub New()

    End Sub

    ''' <summary>
    ''' When cm is True, each value passes through __PdfRectangulo.__A_pdf; otherwise it is stored
    ''' unchanged, so the stored properties always hold the non-cm form.
    ''' </summary>
    Public Sub New(x1_ As Double, y1_ As Double, x2_ As Double, y2_ As Double, cm As Boolean)
        If cm Then
            X1 = __PdfRectangulo.__A_pdf(x1_)
            Y1 = __PdfRectangulo.__A_pdf(y1_)
            X2 = __PdfRectangulo.__A_pdf(x2_)
            Y2 = __PdfRectangulo.__A_pdf(y2_)
        Else
            X1 = x1_
            Y1 = y1_
            X2 = x2_
            Y2 = y2_
        End If
    End Sub

    ''' <summary>
    ''' Reads four semicolon-separated values with VCad and A_Double, then applies the same cm
    ''' conversion as the numeric constructor.
    ''' </summary>
    Public Sub New(coordenadasPuntoComa As String, cm As Boolean)
        Dim x1_ As Double = EVROLIN.Datos.VCad(coordenadasPuntoComa, ";").A_Double(False)
        Dim y1_ As Double = EVROLIN.Datos.VCad(coordenadasPuntoComa, ";").A_Double(False)
        Dim x2_ As Double = EVROLIN.Datos.VCad(coordenadasPuntoComa, ";").A_Double(False)
        Dim y2_ As Double = EVROLIN.Datos.VCad(coordenadasPuntoComa, ";").A_Double(False)

        If cm Then
            X1 = __PdfRectangulo.__A_pdf(x1_)
            Y1 = __PdfRectangulo.__A_pdf(y1_)
            X2 = __PdfRectangulo.__A_pdf(x2_)
            Y2 = __PdfRectangulo.__A_pdf(y2_)
        Else
            X1 = x1_
            Y1 = y1_
            X2 = x2_
            Y2 = y2_
        End If
    End Sub

    ''' <summary>
    ''' The _cm properties map stored values back through __PdfRectangulo.__A_cm, the reverse
    ''' direction of the constructors.
    ''' </summary>
    ReadOnly Property X1_cm As Double
        Get
            Return __PdfRectangulo.__A_cm(X1)
        End Get
    End Property
    ReadOnly Property Y1_cm As Double
        Get
            Return __PdfRectangulo.__A_cm(Y1)
        End Get
    End Property

    ReadOnly Property X2_cm As Double
        Get
            Return __PdfRectangulo.__A_cm(X2)
        End Get
    End Property
    ReadOnly Property Y2_cm As Double
        Get
            Return __PdfRectangulo.__A_cm(Y2)
        End Get
    End Property

    ''' <summary>
    ''' Built from the stored values in X1, Y1, X2, Y2 order, never from the _cm values.
    ''' </summary>
    ReadOnly Property PdfRect As PdfRectangle
        Get
            Return New PdfRectangle(X1, Y1, X2, Y2)
        End Get
    End Property

    ''' <summary>
    ''' Returns an empty string when all four values are zero, so an unset field saves as empty
    ''' text. Otherwise it joins the values with &amp;, which formats them with the current culture.
    ''' For example, with X1=1, Y1=2, X2=3, Y2=4 and cm False, the result is "1;2;3;4".
    ''' </summary>
    ReadOnly Property CoordenadasPuntoComa(cm As Boolean) As String
        Get
            If X1 = 0 AndAlso X2 = 0 AndAlso Y1 = 0 AndAlso Y2 = 0 Then Return ""

            If cm Then
                Return X1_cm & ";" & Y1_cm & ";" & X2_cm & ";" & Y2_cm
            Else
                Return X1 & ";" & Y1 & ";" & X2 & ";" & Y2
            End If
        End Get
    End Property
End Class
