' Sustituto (stand-in) de la suite DevExpress: documentos PDF (DevExpress.Pdf y DevExpress.Office.DigitalSignatures).
' Sólo los tipos y miembros que usan las partes (MITEVEX), escritos a partir de sus llamadas.
' El trabajo real lo hacen dos paquetes: PDFsharp (leer, editar páginas, guardar, firmar, cifrar)
' y PdfPig (texto, palabras con su rectángulo, imágenes). PdfDocumentSigner añade la firma como
' revisión incremental (Firmador.FirmarIncremental), con la firma PKCS#7 de PDFsharp. Coordenadas en puntos PDF (1/72 de pulgada),
' origen abajo a la izquierda; las páginas se numeran desde 1.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports PdfSharp.Pdf.IO
Imports DevExpress.Office.DigitalSignatures

Namespace DevExpress.Office.DigitalSignatures

    Public Enum HashAlgorithmType
        SHA1
        Sha256
        SHA384
        SHA512
    End Enum

    ''' <summary>
    ''' Firmante PKCS#7: el certificado (con su clave) de un archivo .pfx y el resumen que se usa.
    ''' </summary>
    Public Class Pkcs7Signer
        Public ReadOnly Property Certificado As X509Certificate2
        Public ReadOnly Property Algoritmo As HashAlgorithmType

        Public Sub New(rutaPfx As String, password As String, algoritmo_ As HashAlgorithmType)
            Certificado = New X509Certificate2(rutaPfx, password, X509KeyStorageFlags.Exportable)
            Algoritmo = algoritmo_
        End Sub
    End Class

End Namespace

Namespace DevExpress.Pdf

#Region "Enumeraciones"
    Public Enum PdfAcroFormFieldRotation
        Rotate0 = 0
        Rotate90 = 90
        Rotate180 = 180
        Rotate270 = 270
    End Enum

    Public Enum PdfCertificationLevel
        None
        NoChangesAllowed
        FillForms
        FillFormsAndAnnotate
    End Enum

    Public Enum PdfDocumentDataExtractionPermissions
        NotAllowed
        Accessibility
        Allowed
    End Enum

    Public Enum PdfDocumentInteractivityPermissions
        NotAllowed
        FormFilling
        FormFillingAndSigning
        Allowed
    End Enum

    Public Enum PdfDocumentModificationPermissions
        NotAllowed
        DocumentAssembling
        Allowed
    End Enum

    Public Enum PdfDocumentPrintingPermissions
        NotAllowed
        LowQuality
        Allowed
    End Enum

    Public Enum PdfEncryptionAlgorithm
        RC4
        AES128
        AES256
    End Enum

    Public Enum PdfTextSearchDirection
        [Next]
        Previous
    End Enum
#End Region

#Region "Geometría"
    Public Structure PdfPoint
        Public ReadOnly Property X As Double
        Public ReadOnly Property Y As Double
        Public Sub New(x_ As Double, y_ As Double)
            X = x_
            Y = y_
        End Sub
    End Structure

    ''' <summary>
    ''' Rectángulo en puntos PDF, dado por sus lados (izquierda, abajo, derecha, arriba).
    ''' </summary>
    Public Class PdfRectangle
        Public ReadOnly Property Left As Double
        Public ReadOnly Property Bottom As Double
        Public ReadOnly Property Right As Double
        Public ReadOnly Property Top As Double

        Public Sub New(left_ As Double, bottom_ As Double, right_ As Double, top_ As Double)
            Left = Math.Min(left_, right_)
            Right = Math.Max(left_, right_)
            Bottom = Math.Min(bottom_, top_)
            Top = Math.Max(bottom_, top_)
        End Sub

        Public ReadOnly Property Width As Double
            Get
                Return Right - Left
            End Get
        End Property

        Public ReadOnly Property Height As Double
            Get
                Return Top - Bottom
            End Get
        End Property

        Friend Function Contiene(x As Double, y As Double) As Boolean
            Return x >= Left AndAlso x <= Right AndAlso y >= Bottom AndAlso y <= Top
        End Function

        Friend Function Corta(otro As PdfRectangle) As Boolean
            Return otro.Left <= Right AndAlso otro.Right >= Left AndAlso otro.Bottom <= Top AndAlso otro.Top >= Bottom
        End Function
    End Class

    ''' <summary>
    ''' Rectángulo girado: su esquina superior izquierda, ancho, alto y el giro (radianes, antihorario) en torno a esa esquina.
    ''' </summary>
    Public Class PdfOrientedRectangle
        Public ReadOnly Property TopLeft As PdfPoint
        Public ReadOnly Property Width As Double
        Public ReadOnly Property Height As Double
        Public ReadOnly Property Angle As Double

        Public Sub New(topLeft_ As PdfPoint, width_ As Double, height_ As Double, angle_ As Double)
            TopLeft = topLeft_
            Width = width_
            Height = height_
            Angle = angle_
        End Sub

        ''' <summary>
        ''' Rectángulo sin giro que contiene las cuatro esquinas.
        ''' </summary>
        Public ReadOnly Property BoundingRectangle As PdfRectangle
            Get
                Dim c = Math.Cos(Angle), s = Math.Sin(Angle)
                Dim xs As New List(Of Double), ys As New List(Of Double)
                For Each p In {New PdfPoint(0, 0), New PdfPoint(Width, 0), New PdfPoint(0, -Height), New PdfPoint(Width, -Height)}
                    xs.Add(TopLeft.X + p.X * c - p.Y * s)
                    ys.Add(TopLeft.Y + p.X * s + p.Y * c)
                Next
                Return New PdfRectangle(xs.Min, ys.Min, xs.Max, ys.Max)
            End Get
        End Property
    End Class

    Public Class PdfDocumentPosition
        Public ReadOnly Property PageNumber As Integer
        Public ReadOnly Property Point As PdfPoint
        Public Sub New(pageNumber_ As Integer, point_ As PdfPoint)
            PageNumber = pageNumber_
            Point = point_
        End Sub
    End Class

    Public Class PdfDocumentArea
        Public ReadOnly Property PageNumber As Integer
        Public ReadOnly Property Area As PdfRectangle
        Public Sub New(pageNumber_ As Integer, area_ As PdfRectangle)
            PageNumber = pageNumber_
            Area = area_
        End Sub
    End Class
#End Region

#Region "Documento y páginas"
    ''' <summary>
    ''' Página de un documento abierto (una página de PDFsharp).
    ''' </summary>
    Public Class PdfPage
        Friend ReadOnly Documento As PdfDocument
        Friend Interna As PdfSharp.Pdf.PdfPage
        ' Posición (base 0) en el archivo tal como se cargó; -1 si la página se añadió después
        Friend ReadOnly IndiceOriginal As Integer

        Friend Sub New(documento_ As PdfDocument, interna_ As PdfSharp.Pdf.PdfPage, Optional indiceOriginal_ As Integer = -1)
            Documento = documento_
            Interna = interna_
            IndiceOriginal = indiceOriginal_
        End Sub

        Public ReadOnly Property MediaBox As PdfRectangle
            Get
                Dim r = Interna.MediaBox
                Return New PdfRectangle(r.X1, r.Y1, r.X2, r.Y2)
            End Get
        End Property

        ''' <summary>
        ''' Zona visible de la página; sin CropBox propio es la del papel (MediaBox).
        ''' </summary>
        Public ReadOnly Property CropBox As PdfRectangle
            Get
                Dim r = Interna.CropBox
                If r.IsZero Then Return MediaBox
                Return New PdfRectangle(r.X1, r.Y1, r.X2, r.Y2)
            End Get
        End Property

        ''' <summary>
        ''' Giro de la página en grados, múltiplo de 90 entre 0 y 270.
        ''' </summary>
        Public Property Rotate As Integer
            Get
                Return Interna.Rotate
            End Get
            Set(value As Integer)
                Interna.Rotate = ((value Mod 360) + 360) Mod 360
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Páginas de un documento: añadir o insertar una página de otro documento la copia en éste.
    ''' </summary>
    Public Class PdfPageList
        Inherits System.Collections.ObjectModel.Collection(Of PdfPage)

        Private ReadOnly _doc As PdfDocument

        Friend Sub New(doc As PdfDocument)
            _doc = doc
            For Each p As PdfSharp.Pdf.PdfPage In doc.Interno.Pages
                MyBase.InsertItem(Count, New PdfPage(doc, p, Count))
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As PdfPage)
            ' La página (de éste o de otro documento) se copia desde el archivo tal como se cargó
            Dim nueva = _doc.Interno.Pages.Insert(index, item.Documento.PaginaParaImportar(item))
            MyBase.InsertItem(index, New PdfPage(_doc, nueva))
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            _doc.Interno.Pages.RemoveAt(index)
            MyBase.RemoveItem(index)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As PdfPage)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub

        Protected Overrides Sub ClearItems()
            For i = Count - 1 To 0 Step -1
                _doc.Interno.Pages.RemoveAt(i)
            Next
            MyBase.ClearItems()
        End Sub

        Friend Sub AgregarInterna(p As PdfSharp.Pdf.PdfPage)
            MyBase.InsertItem(Count, New PdfPage(_doc, p))
        End Sub

        ''' <summary>
        ''' Inserta una página en blanco del tamaño dado en la posición (base 0).
        ''' </summary>
        Friend Function InsertarEnBlanco(index As Integer, tamano As PdfRectangle) As PdfPage
            Dim p = _doc.Interno.Pages.Insert(index)
            p.MediaBox = New PdfSharp.Pdf.PdfRectangle(New PdfSharp.Drawing.XPoint(tamano.Left, tamano.Bottom), New PdfSharp.Drawing.XPoint(tamano.Right, tamano.Top))
            Dim pagina As New PdfPage(_doc, p)
            MyBase.InsertItem(index, pagina)
            Return pagina
        End Function
    End Class

    ''' <summary>
    ''' Documento abierto para modificar. Guarda sus bytes originales para copiar páginas a otros documentos.
    ''' </summary>
    Public Class PdfDocument
        Friend ReadOnly Interno As PdfSharp.Pdf.PdfDocument
        Friend ReadOnly Bytes As Byte()
        Private _paraImportar As PdfSharp.Pdf.PdfDocument
        Public ReadOnly Property Pages As PdfPageList

        Friend Sub New(bytes_ As Byte(), Optional password As String = Nothing)
            Bytes = bytes_
            If String.IsNullOrEmpty(password) Then
                Interno = PdfReader.Open(New MemoryStream(bytes_), PdfDocumentOpenMode.Modify)
            Else
                Interno = PdfReader.Open(New MemoryStream(bytes_), password, PdfDocumentOpenMode.Modify)
            End If
            Pages = New PdfPageList(Me)
        End Sub

        ''' <summary>
        ''' La misma página en una copia del documento abierta para importar (PDFsharp sólo copia desde ésas).
        ''' </summary>
        Friend Function PaginaParaImportar(p As PdfPage) As PdfSharp.Pdf.PdfPage
            Dim i = p.IndiceOriginal
            If i < 0 Then Throw New InvalidOperationException("Sólo se pueden copiar páginas que ya estaban en el archivo guardado")
            If _paraImportar Is Nothing Then _paraImportar = PdfReader.Open(New MemoryStream(Bytes), PdfDocumentOpenMode.Import)
            Return _paraImportar.Pages(i)
        End Function
    End Class
#End Region

#Region "Texto"
    Public Class PdfTextExtractionOptions
        Public Property ClipToCropBox As Boolean = True
    End Class

    Public Class PdfTextSearchParameters
        Public Property CaseSensitive As Boolean
        Public Property WholeWords As Boolean
        Public Property Direction As PdfTextSearchDirection = PdfTextSearchDirection.Next
    End Class

    Public Class PdfWord
        Public ReadOnly Property Text As String
        Public ReadOnly Property PageNumber As Integer
        Public ReadOnly Property Rectangles As IList(Of PdfOrientedRectangle)

        Friend Sub New(texto As String, pagina As Integer, rectangulos As IList(Of PdfOrientedRectangle))
            Text = texto
            PageNumber = pagina
            Rectangles = rectangulos
        End Sub
    End Class

    Public Class PdfTextSearchResults
        Public ReadOnly Property PageNumber As Integer
        Public ReadOnly Property Words As IList(Of PdfWord)
        Public ReadOnly Property Rectangles As IList(Of PdfOrientedRectangle)

        Friend Sub New(pagina As Integer, palabras As IList(Of PdfWord))
            PageNumber = pagina
            Words = palabras
            Rectangles = palabras.SelectMany(Function(p) p.Rectangles).ToList()
        End Sub
    End Class

    ''' <summary>
    ''' Palabra leída por PdfPig, con su página, su posición en el orden de lectura y su caja.
    ''' </summary>
    Friend Class PalabraLeida
        Public Pagina As Integer
        Public Texto As String
        Public Caja As PdfRectangle
        Public Giro As Double
        Public Linea As Integer
        Public Recorte As PdfRectangle
        ' Donde empieza la primera letra y acaba la última en la línea base (avance del texto), y el tamaño de letra
        Public Inicio, Fin As PdfPoint
        Public Tamano As Double

        Public Function APdfWord() As PdfWord
            Dim r As PdfOrientedRectangle
            If Giro = 0 Then
                r = New PdfOrientedRectangle(New PdfPoint(Caja.Left, Caja.Top), Caja.Width, Caja.Height, 0)
            Else
                r = New PdfOrientedRectangle(New PdfPoint(Caja.Left, Caja.Top), Caja.Width, Caja.Height, Giro)
            End If
            Return New PdfWord(Texto, Pagina, New List(Of PdfOrientedRectangle) From {r})
        End Function
    End Class
#End Region

#Region "Procesador"
    ''' <summary>
    ''' Llamadas a PdfPig cuyos tipos vienen de System.Memory: se hacen en tiempo de ejecución para que la
    ''' compilación no dependa de qué versión de System.Memory trae cada paquete.
    ''' </summary>
    Friend Module LectorPdfPig
        Private ReadOnly _abrir As Reflection.MethodInfo = GetType(UglyToad.PdfPig.PdfDocument).GetMethod("Open", {GetType(Byte()), GetType(UglyToad.PdfPig.ParsingOptions)})

        Public Function Abrir(bytes As Byte(), Optional password As String = Nothing) As UglyToad.PdfPig.PdfDocument
            Try
                Return CType(_abrir.Invoke(Nothing, New Object() {bytes, If(password Is Nothing, Nothing, New UglyToad.PdfPig.ParsingOptions With {.Password = password})}), UglyToad.PdfPig.PdfDocument)
            Catch ex As Reflection.TargetInvocationException When ex.InnerException IsNot Nothing
                ' El error de PdfPig, no el de la llamada por reflexión: quien abre sabe así por qué no se abre
                ' (falta la contraseña, no es un PDF...)
                Throw ex.InnerException
            End Try
        End Function

        Public Function BytesCrudos(img As UglyToad.PdfPig.Content.IPdfImage) As Byte()
            Dim memoria As Object = GetType(UglyToad.PdfPig.Content.IPdfImage).GetProperty("RawMemory").GetValue(img)
            Return CType(memoria.GetType().GetMethod("ToArray", Type.EmptyTypes).Invoke(memoria, Nothing), Byte())
        End Function
    End Module
    ''' <summary>
    ''' Abre un PDF, cambia sus páginas, lee su texto, sus palabras y sus imágenes, y lo guarda
    ''' (cifrado o firmado si se pide).
    ''' </summary>
    Public Class PdfDocumentProcessor
        Implements IDisposable

        Private _documento As PdfDocument
        Private _lector As UglyToad.PdfPig.PdfDocument
        Private _palabras As List(Of PalabraLeida)
        Private _palabraActual As Integer = -1
        Private _busqueda As Integer = -1

        Public ReadOnly Property Document As PdfDocument
            Get
                Return _documento
            End Get
        End Property

        Public Sub LoadDocument(ruta As String)
            CloseDocument()
            Dim bytes = File.ReadAllBytes(ruta)
            _documento = New PdfDocument(bytes)
        End Sub

        Public Sub CloseDocument()
            If _lector IsNot Nothing Then _lector.Dispose()
            _lector = Nothing
            _palabras = Nothing
            _palabraActual = -1
            _busqueda = -1
            _documento = Nothing
        End Sub

        Private Sub ComprobarDocumento()
            If _documento Is Nothing Then Throw New InvalidOperationException("No hay documento cargado")
        End Sub

#Region "Páginas"
        ''' <summary>
        ''' Añade al final todas las páginas de otro PDF.
        ''' </summary>
        Public Sub AppendDocument(ruta As String)
            ComprobarDocumento()
            Dim otro = PdfReader.Open(New MemoryStream(File.ReadAllBytes(ruta)), PdfDocumentOpenMode.Import)
            For Each p As PdfSharp.Pdf.PdfPage In otro.Pages
                Dim nueva = _documento.Interno.Pages.Add(p)
                _documento.Pages.AgregarInterna(nueva)
            Next
            Invalidar()
        End Sub

        Public Function AddNewPage(tamano As PdfRectangle) As PdfPage
            ComprobarDocumento()
            Invalidar()
            Return _documento.Pages.InsertarEnBlanco(_documento.Pages.Count, tamano)
        End Function

        ''' <summary>
        ''' Inserta una página en blanco que queda con el número indicado (desde 1).
        ''' </summary>
        Public Function InsertNewPage(numeroPagina As Integer, tamano As PdfRectangle) As PdfPage
            ComprobarDocumento()
            Invalidar()
            Dim i = Math.Max(0, Math.Min(numeroPagina - 1, _documento.Pages.Count))
            Return _documento.Pages.InsertarEnBlanco(i, tamano)
        End Function

        Public Sub DeletePage(numeroPagina As Integer)
            ComprobarDocumento()
            _documento.Pages.RemoveAt(numeroPagina - 1)
            Invalidar()
        End Sub
#End Region

#Region "Guardar"
        Public Sub SaveDocument(ruta As String)
            SaveDocument(ruta, Nothing)
        End Sub

        ''' <summary>
        ''' Guarda el documento; con opciones, cifrado (contraseñas y permisos) y/o firmado.
        ''' </summary>
        Public Sub SaveDocument(ruta As String, opciones As PdfSaveOptions)
            ComprobarDocumento()
            Dim doc = _documento.Interno
            If opciones IsNot Nothing Then
                If opciones.EncryptionOptions IsNot Nothing Then opciones.EncryptionOptions.Aplicar(doc)
                ' Cifrado, firma PDFsharp al guardar; sin cifrar, la firma se añade al guardado como revisión
                If opciones.Signature IsNot Nothing AndAlso doc.SecuritySettings.IsEncrypted Then opciones.Signature.Aplicar(doc)
            End If
            Dim ms As New MemoryStream()
            doc.Save(ms, False)
            Dim bytes = ms.ToArray()
            If opciones IsNot Nothing AndAlso opciones.Signature IsNot Nothing AndAlso Not doc.SecuritySettings.IsEncrypted Then bytes = opciones.Signature.Firmar(bytes)
            File.WriteAllBytes(ruta, bytes)
            ' El documento guardado pasa a ser el abierto (como tras volver a cargarlo)
            CloseDocument()
            Dim password As String = Nothing
            If opciones IsNot Nothing AndAlso opciones.EncryptionOptions IsNot Nothing Then
                password = If(String.IsNullOrEmpty(opciones.EncryptionOptions.OwnerPasswordString), opciones.EncryptionOptions.UserPasswordString, opciones.EncryptionOptions.OwnerPasswordString)
            End If
            Try
                _documento = New PdfDocument(bytes, password)
            Catch ex As Exception
                ' Guardado, pero PDFsharp no lo vuelve a abrir (firmado y cifrado a la vez): queda sin documento
                _documento = Nothing
            End Try
        End Sub
#End Region

#Region "Lectura de texto (PdfPig)"
        Private Sub Invalidar()
            If _lector IsNot Nothing Then _lector.Dispose()
            _lector = Nothing
            _palabras = Nothing
        End Sub

        ''' <summary>
        ''' Lector de PdfPig sobre el estado actual del documento.
        ''' </summary>
        Private Function Lector() As UglyToad.PdfPig.PdfDocument
            ComprobarDocumento()
            If _lector Is Nothing Then
                ' El texto se lee del documento tal como se cargó o se guardó por última vez
                Dim bytes = _documento.Bytes
                _lector = LectorPdfPig.Abrir(bytes)
            End If
            Return _lector
        End Function

        ''' <summary>
        ''' Todas las palabras del documento en orden de lectura: por página, por línea (de arriba abajo) y de izquierda a derecha.
        ''' </summary>
        Private Function Palabras() As List(Of PalabraLeida)
            If _palabras IsNot Nothing Then Return _palabras
            _palabras = New List(Of PalabraLeida)
            Dim lec = Lector()
            For n = 1 To lec.NumberOfPages
                _palabras.AddRange(PalabrasDePagina(lec.GetPage(n)))
            Next
            Return _palabras
        End Function

        Private Shared Function PalabrasDePagina(pagina As UglyToad.PdfPig.Content.Page) As List(Of PalabraLeida)
            Dim lista As New List(Of PalabraLeida)
            Dim c = pagina.CropBox.Bounds
            Dim recorte As New PdfRectangle(c.Left, c.Bottom, c.Right, c.Top)
            For Each w In pagina.GetWords()
                If String.IsNullOrWhiteSpace(w.Text) Then Continue For
                Dim b = w.BoundingBox
                Dim giro As Double = 0
                Select Case w.TextOrientation
                    Case UglyToad.PdfPig.Content.TextOrientation.Rotate90 : giro = Math.PI / 2
                    Case UglyToad.PdfPig.Content.TextOrientation.Rotate180 : giro = Math.PI
                    Case UglyToad.PdfPig.Content.TextOrientation.Rotate270 : giro = 3 * Math.PI / 2
                End Select
                lista.Add(New PalabraLeida With {
                    .Pagina = pagina.Number,
                    .Texto = w.Text,
                    .Caja = New PdfRectangle(Math.Min(b.Left, b.Right), Math.Min(b.Bottom, b.Top), Math.Max(b.Left, b.Right), Math.Max(b.Bottom, b.Top)),
                    .Giro = giro,
                    .Recorte = recorte,
                    .Inicio = New PdfPoint(w.Letters.First.StartBaseLine.X, w.Letters.First.StartBaseLine.Y),
                    .Fin = New PdfPoint(w.Letters.Last.EndBaseLine.X, w.Letters.Last.EndBaseLine.Y),
                    .Tamano = w.Letters.First.PointSize})
            Next
            ' Líneas: palabras cuya base está a menos de media altura de la primera de la línea.
            ' En texto vertical la base es un lado vertical: girado 90 (como lo da PdfPig) se lee hacia abajo
            ' y las líneas siguen hacia la izquierda; girado 270 se lee hacia arriba y siguen hacia la derecha.
            Dim sentido = Function(p As PalabraLeida) -Math.Round(Math.Sin(p.Giro))
            Dim base = Function(p As PalabraLeida) If(sentido(p) = 0, -p.Caja.Bottom, sentido(p) * p.Caja.Left)
            Dim grueso = Function(p As PalabraLeida) If(sentido(p) = 0, p.Caja.Height, p.Caja.Width)
            Dim avance = Function(p As PalabraLeida) If(sentido(p) = 0, p.Caja.Left, sentido(p) * p.Caja.Bottom)
            Dim ordenadas = lista.OrderBy(base).ToList()
            Dim linea = 0
            Dim baseLinea As Double = Double.NaN
            Dim altura As Double = 0
            For Each p In ordenadas
                If Double.IsNaN(baseLinea) OrElse Math.Abs(base(p) - baseLinea) > Math.Max(altura, grueso(p)) / 2 Then
                    linea += 1
                    baseLinea = base(p)
                    altura = grueso(p)
                End If
                p.Linea = linea
            Next
            ' Letras sueltas muy juntas en la misma línea (PdfPig separa así el texto girado) forman una palabra
            Dim resultado As New List(Of PalabraLeida)
            For Each p In ordenadas.OrderBy(Function(q) q.Linea).ThenBy(avance)
                Dim ant = resultado.LastOrDefault()
                If ant IsNot Nothing AndAlso ant.Linea = p.Linea AndAlso sentido(p) = sentido(ant) Then
                    ' Hueco entre el avance de la anterior y el comienzo de ésta (la caja de cada letra es la de su dibujo)
                    Dim hueco = Math.Sqrt((p.Inicio.X - ant.Fin.X) ^ 2 + (p.Inicio.Y - ant.Fin.Y) ^ 2)
                    If hueco < If(p.Tamano > 0, p.Tamano, grueso(p)) * 0.15 Then
                        ant.Texto &= p.Texto
                        ant.Fin = p.Fin
                        ant.Caja = New PdfRectangle(Math.Min(ant.Caja.Left, p.Caja.Left), Math.Min(ant.Caja.Bottom, p.Caja.Bottom), Math.Max(ant.Caja.Right, p.Caja.Right), Math.Max(ant.Caja.Top, p.Caja.Top))
                        Continue For
                    End If
                End If
                resultado.Add(p)
            Next
            Return resultado
        End Function

        ''' <summary>
        ''' Une palabras en texto: un espacio entre palabras de una línea y un salto entre líneas y páginas.
        ''' </summary>
        Private Shared Function Unir(palabras As IEnumerable(Of PalabraLeida)) As String
            Dim sb As New Text.StringBuilder
            Dim anterior As PalabraLeida = Nothing
            For Each p In palabras
                If anterior IsNot Nothing Then
                    If anterior.Pagina <> p.Pagina OrElse anterior.Linea <> p.Linea Then sb.Append(vbCrLf) Else sb.Append(" ")
                End If
                sb.Append(p.Texto)
                anterior = p
            Next
            Return sb.ToString
        End Function

        Private Function Filtrar(palabras As IEnumerable(Of PalabraLeida), opciones As PdfTextExtractionOptions) As IEnumerable(Of PalabraLeida)
            If opciones Is Nothing OrElse Not opciones.ClipToCropBox Then Return palabras
            Return palabras.Where(Function(p) p.Recorte.Contiene((p.Caja.Left + p.Caja.Right) / 2, (p.Caja.Bottom + p.Caja.Top) / 2))
        End Function

        Public ReadOnly Property Text As String
            Get
                Return Unir(Palabras())
            End Get
        End Property

        Public Function GetText(opciones As PdfTextExtractionOptions) As String
            Return Unir(Filtrar(Palabras(), opciones))
        End Function

        ''' <summary>
        ''' Texto de las palabras cuyo centro cae dentro del área.
        ''' </summary>
        Public Function GetText(area As PdfDocumentArea, Optional opciones As PdfTextExtractionOptions = Nothing) As String
            Dim r = area.Area
            Dim sel = Palabras().Where(Function(p) p.Pagina = area.PageNumber AndAlso r.Contiene((p.Caja.Left + p.Caja.Right) / 2, (p.Caja.Bottom + p.Caja.Top) / 2))
            Return Unir(Filtrar(sel, opciones))
        End Function

        ''' <summary>
        ''' Texto en orden de lectura desde la palabra en (o tras) una posición hasta la palabra en (o antes de) otra.
        ''' </summary>
        Public Function GetText(desde As PdfDocumentPosition, hasta As PdfDocumentPosition, Optional opciones As PdfTextExtractionOptions = Nothing) As String
            Dim lista = Palabras()
            Dim i0 = IndicePalabra(desde)
            Dim i1 = IndicePalabra(hasta)
            If i0 < 0 OrElse i1 < 0 Then Return ""
            If i0 > i1 Then
                Dim t = i0 : i0 = i1 : i1 = t
            End If
            Return Unir(Filtrar(lista.Skip(i0).Take(i1 - i0 + 1), opciones))
        End Function

        Public Function GetPageText(numeroPagina As Integer, Optional opciones As PdfTextExtractionOptions = Nothing) As String
            Return Unir(Filtrar(Palabras().Where(Function(p) p.Pagina = numeroPagina), opciones))
        End Function

        ''' <summary>
        ''' Índice de la palabra que contiene la posición o, si ninguna, la primera que la sigue en la página; -1 si no hay.
        ''' </summary>
        Private Function IndicePalabra(pos As PdfDocumentPosition) As Integer
            Dim lista = Palabras()
            For i = 0 To lista.Count - 1
                If lista(i).Pagina = pos.PageNumber AndAlso lista(i).Caja.Contiene(pos.Point.X, pos.Point.Y) Then Return i
            Next
            ' La primera de la página por debajo de la posición (o la primera de la página si la posición está fuera)
            For i = 0 To lista.Count - 1
                If lista(i).Pagina = pos.PageNumber AndAlso (lista(i).Caja.Top <= pos.Point.Y OrElse pos.Point.Y <= 0) Then Return i
            Next
            For i = 0 To lista.Count - 1
                If lista(i).Pagina >= pos.PageNumber Then Return i
            Next
            Return -1
        End Function

        Public Function GetWord(pos As PdfDocumentPosition) As PdfWord
            _palabraActual = IndicePalabra(pos)
            Return PalabraActual()
        End Function

        Public Function NextWord() As PdfWord
            If _palabraActual < Palabras().Count - 1 Then _palabraActual += 1 Else Return Nothing
            Return PalabraActual()
        End Function

        Public Function PrevWord() As PdfWord
            If _palabraActual > 0 Then _palabraActual -= 1 Else Return Nothing
            Return PalabraActual()
        End Function

        Private Function PalabraActual() As PdfWord
            Dim lista = Palabras()
            If _palabraActual < 0 OrElse _palabraActual >= lista.Count Then Return Nothing
            Return lista(_palabraActual).APdfWord()
        End Function

        ''' <summary>
        ''' Busca el texto (una o varias palabras seguidas) a partir del último hallazgo; Nothing si no está.
        ''' </summary>
        Public Function FindText(texto As String, parametros As PdfTextSearchParameters) As PdfTextSearchResults
            If String.IsNullOrEmpty(texto) Then Return Nothing
            If parametros Is Nothing Then parametros = New PdfTextSearchParameters
            Dim lista = Palabras()
            Dim buscadas = texto.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            If buscadas.Length = 0 OrElse lista.Count = 0 Then Return Nothing
            Dim comparacion = If(parametros.CaseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim coincide = Function(i As Integer) As Boolean
                               If i < 0 OrElse i + buscadas.Length > lista.Count Then Return False
                               For k = 0 To buscadas.Length - 1
                                   Dim palabra = lista(i + k).Texto
                                   Dim ok As Boolean
                                   If parametros.WholeWords OrElse buscadas.Length > 1 Then
                                       If buscadas.Length > 1 AndAlso Not parametros.WholeWords Then
                                           ' Primera: termina igual; última: empieza igual; intermedias: enteras
                                           If k = 0 Then
                                               ok = palabra.EndsWith(buscadas(k), comparacion)
                                           ElseIf k = buscadas.Length - 1 Then
                                               ok = palabra.StartsWith(buscadas(k), comparacion)
                                           Else
                                               ok = String.Equals(palabra, buscadas(k), comparacion)
                                           End If
                                       Else
                                           ok = String.Equals(palabra, buscadas(k), comparacion)
                                       End If
                                   Else
                                       ok = palabra.IndexOf(buscadas(k), comparacion) >= 0
                                   End If
                                   If Not ok Then Return False
                               Next
                               Return True
                           End Function
            Dim n = lista.Count
            For paso = 1 To n
                Dim i As Integer
                If parametros.Direction = PdfTextSearchDirection.Previous Then
                    i = ((If(_busqueda < 0, n, _busqueda) - paso) Mod n + n) Mod n
                Else
                    i = (_busqueda + paso) Mod n
                End If
                If coincide(i) Then
                    _busqueda = i
                    Dim encontradas = lista.Skip(i).Take(buscadas.Length).Select(Function(p) p.APdfWord()).ToList()
                    Return New PdfTextSearchResults(lista(i).Pagina, encontradas)
                End If
            Next
            Return Nothing
        End Function
#End Region

#Region "Imágenes (PdfPig)"
        ''' <summary>
        ''' Imágenes de la página del área que la tocan, de la mayor a la menor superficie común.
        ''' </summary>
        Public Function GetImages(area As PdfDocumentArea) As IList(Of Bitmap)
            Dim resultado As New List(Of Bitmap)
            Dim lec = Lector()
            If area.PageNumber < 1 OrElse area.PageNumber > lec.NumberOfPages Then Return resultado
            Dim candidatas As New List(Of KeyValuePair(Of Double, Bitmap))
            For Each img In lec.GetPage(area.PageNumber).GetImages()
                Dim b = img.Bounds
                Dim caja As New PdfRectangle(b.Left, b.Bottom, b.Right, b.Top)
                If Not caja.Corta(area.Area) Then Continue For
                Dim bmp = ABitmap(img)
                If bmp Is Nothing Then Continue For
                Dim comun = Math.Max(0, Math.Min(caja.Right, area.Area.Right) - Math.Max(caja.Left, area.Area.Left)) *
                            Math.Max(0, Math.Min(caja.Top, area.Area.Top) - Math.Max(caja.Bottom, area.Area.Bottom))
                candidatas.Add(New KeyValuePair(Of Double, Bitmap)(comun, bmp))
            Next
            resultado.AddRange(candidatas.OrderByDescending(Function(k) k.Key).Select(Function(k) k.Value))
            Return resultado
        End Function

        Private Shared Function ABitmap(img As UglyToad.PdfPig.Content.IPdfImage) As Bitmap
            Try
                Dim png As Byte() = Nothing
                If img.TryGetPng(png) AndAlso png IsNot Nothing Then Return New Bitmap(New MemoryStream(png))
                ' JPEG y otros formatos que GDI+ lee tal cual
                Return New Bitmap(New MemoryStream(LectorPdfPig.BytesCrudos(img)))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
#End Region

        Public Sub Dispose() Implements IDisposable.Dispose
            CloseDocument()
        End Sub
    End Class
#End Region

#Region "Guardado cifrado"
    Public Class PdfSaveOptions
        Public Property Signature As PdfSignature
        Public Property EncryptionOptions As PdfEncryptionOptions
    End Class

    ''' <summary>
    ''' Contraseñas y permisos; se aplican al guardar con el algoritmo elegido.
    ''' </summary>
    Public Class PdfEncryptionOptions
        Public Property Algorithm As PdfEncryptionAlgorithm = PdfEncryptionAlgorithm.AES128
        Public Property OwnerPasswordString As String = ""
        Public Property UserPasswordString As String = ""
        Public Property PrintingPermissions As PdfDocumentPrintingPermissions = PdfDocumentPrintingPermissions.Allowed
        Public Property DataExtractionPermissions As PdfDocumentDataExtractionPermissions = PdfDocumentDataExtractionPermissions.Allowed
        Public Property ModificationPermissions As PdfDocumentModificationPermissions = PdfDocumentModificationPermissions.Allowed
        Public Property InteractivityPermissions As PdfDocumentInteractivityPermissions = PdfDocumentInteractivityPermissions.Allowed

        Friend Sub Aplicar(doc As PdfSharp.Pdf.PdfDocument)
            If String.IsNullOrEmpty(OwnerPasswordString) AndAlso String.IsNullOrEmpty(UserPasswordString) Then Return
            Dim s = doc.SecuritySettings
            ' PDFsharp pide contraseña de propietario para cifrar: si falta, la del usuario
            s.OwnerPassword = If(String.IsNullOrEmpty(OwnerPasswordString), UserPasswordString, OwnerPasswordString)
            s.UserPassword = If(UserPasswordString, "")
            s.PermitPrint = (PrintingPermissions <> PdfDocumentPrintingPermissions.NotAllowed)
            s.PermitFullQualityPrint = (PrintingPermissions = PdfDocumentPrintingPermissions.Allowed)
            s.PermitExtractContent = (DataExtractionPermissions = PdfDocumentDataExtractionPermissions.Allowed)
            s.PermitModifyDocument = (ModificationPermissions = PdfDocumentModificationPermissions.Allowed)
            s.PermitAssembleDocument = (ModificationPermissions <> PdfDocumentModificationPermissions.NotAllowed)
            s.PermitFormsFill = (InteractivityPermissions <> PdfDocumentInteractivityPermissions.NotAllowed)
            s.PermitAnnotations = (InteractivityPermissions = PdfDocumentInteractivityPermissions.Allowed)
            Select Case Algorithm
                Case PdfEncryptionAlgorithm.AES256 : doc.SecurityHandler.SetEncryptionToV5()
                Case PdfEncryptionAlgorithm.AES128 : doc.SecurityHandler.SetEncryptionToV4UsingAES()
                Case Else : doc.SecurityHandler.SetEncryptionToV2With128Bits()
            End Select
        End Sub
    End Class
#End Region

#Region "Firma"
    ''' <summary>
    ''' Dibuja la imagen del sello en el recuadro de la firma.
    ''' </summary>
    Friend Class AparienciaFirma
        Implements PdfSharp.Pdf.Annotations.IAnnotationAppearanceHandler

        Private ReadOnly _imagen As Byte()
        Private ReadOnly _texto As String
        Private ReadOnly _giro As Integer

        ''' <param name="giro">Giro del sello en grados (antihorario), múltiplo de 90</param>
        Public Sub New(imagen As Byte(), texto As String, Optional giro As Integer = 0)
            _imagen = imagen
            _texto = texto
            _giro = ((giro Mod 360) + 360) Mod 360
        End Sub

        Public Sub DrawAppearance(gfx As PdfSharp.Drawing.XGraphics, rect As PdfSharp.Drawing.XRect) Implements PdfSharp.Pdf.Annotations.IAnnotationAppearanceHandler.DrawAppearance
            If _imagen IsNot Nothing AndAlso _imagen.Length > 0 Then
                ' Girado 90 o 270 grados, la imagen ocupa el recuadro con el ancho y el alto cambiados
                Dim ancho = rect.Width, alto = rect.Height
                If _giro = 90 OrElse _giro = 270 Then
                    ancho = rect.Height
                    alto = rect.Width
                End If
                Using img = PdfSharp.Drawing.XImage.FromStream(New MemoryStream(_imagen))
                    gfx.TranslateTransform(rect.Width / 2, rect.Height / 2)
                    ' En la pantalla (y hacia abajo) el giro antihorario es negativo
                    If _giro <> 0 Then gfx.RotateTransform(-_giro)
                    gfx.DrawImage(img, New PdfSharp.Drawing.XRect(-ancho / 2, -alto / 2, ancho, alto))
                End Using
            Else
                ' Sin imagen, sólo el recuadro (el texto pediría fuentes que PDFsharp no tiene en Linux)
                gfx.DrawRectangle(PdfSharp.Drawing.XPens.DarkBlue, New PdfSharp.Drawing.XRect(0, 0, rect.Width, rect.Height))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Firma con un certificado X509 (con clave privada), visible en una página con una imagen.
    ''' </summary>
    Public Class PdfSignature
        Private ReadOnly _certificado As X509Certificate2
        Private ReadOnly _imagen As Byte()
        Private ReadOnly _pagina As Integer
        Private ReadOnly _recuadro As PdfOrientedRectangle

        Public Property Location As String = ""
        Public Property ContactInfo As String = ""
        Public Property Reason As String = ""

        Public Sub New(certificado As X509Certificate2, imagen As Byte(), pagina As Integer, recuadro As PdfOrientedRectangle)
            _certificado = certificado
            _imagen = imagen
            _pagina = pagina
            _recuadro = recuadro
        End Sub

        Private ReadOnly Property Giro As Integer
            Get
                Return If(_recuadro Is Nothing, 0, CInt(Math.Round(_recuadro.Angle * 2 / Math.PI)) * 90)
            End Get
        End Property

        Friend Sub Aplicar(doc As PdfSharp.Pdf.PdfDocument)
            Firmador.Preparar(doc, _certificado, PdfSharp.Pdf.Signatures.PdfMessageDigestType.SHA256, _pagina,
                              If(_recuadro Is Nothing, Nothing, _recuadro.BoundingRectangle), _imagen, Reason, Location, ContactInfo, "", Giro)
        End Sub

        Friend Function Firmar(bytes As Byte()) As Byte()
            Return Firmador.FirmarIncremental(bytes, _certificado, PdfSharp.Pdf.Signatures.PdfMessageDigestType.SHA256, _pagina,
                                              If(_recuadro Is Nothing, Nothing, _recuadro.BoundingRectangle), _imagen, Reason, Location, ContactInfo, "", "",
                                              "Signature" & _pagina, PdfCertificationLevel.None, Now, Giro)
        End Function
    End Class

    ''' <summary>
    ''' Preparación común de una firma con PDFsharp: al guardar, el documento se firma con el certificado.
    ''' </summary>
    Friend Class Firmador
        Public Shared Sub Preparar(doc As PdfSharp.Pdf.PdfDocument, certificado As X509Certificate2, resumen As PdfSharp.Pdf.Signatures.PdfMessageDigestType,
                                   pagina As Integer, recuadro As PdfRectangle, imagen As Byte(), razon As String, lugar As String, contacto As String, aplicacion As String,
                                   Optional giro As Integer = 0)
            Dim firmante As New PdfSharp.Pdf.Signatures.PdfSharpDefaultSigner(certificado, resumen, Nothing)
            Dim opciones As PdfSharp.Pdf.Signatures.DigitalSignatureOptions
            If recuadro IsNot Nothing AndAlso recuadro.Width > 0 AndAlso recuadro.Height > 0 Then
                Dim i = Math.Max(0, Math.Min(pagina - 1, doc.PageCount - 1))
                ' PDFsharp guarda el recuadro tal cual en coordenadas PDF (Y desde abajo: X, Y es la esquina inferior izquierda)
                opciones = New PdfSharp.Pdf.Signatures.DigitalSignatureOptions With {
                    .Reason = If(razon, ""), .Location = If(lugar, ""), .ContactInfo = If(contacto, ""), .AppName = If(aplicacion, ""),
                    .PageIndex = i,
                    .Rectangle = New PdfSharp.Drawing.XRect(recuadro.Left, recuadro.Bottom, recuadro.Width, recuadro.Height),
                    .AppearanceHandler = New AparienciaFirma(imagen, razon, giro)
                }
            Else
                ' Firma invisible
                opciones = New PdfSharp.Pdf.Signatures.DigitalSignatureOptions With {
                    .Reason = If(razon, ""), .Location = If(lugar, ""), .ContactInfo = If(contacto, ""), .AppName = If(aplicacion, "")
                }
            End If
            PdfSharp.Pdf.Signatures.DigitalSignatureHandler.ForDocument(doc, firmante, opciones)
        End Sub

        ''' <summary>
        ''' Firma por revisión incremental: el campo, la firma, su apariencia y los objetos que cambian
        ''' (página, catálogo, formulario) se añaden al final del archivo sin reescribir lo anterior, así
        ''' que las firmas que ya tenía siguen siendo válidas. Con nivel de certificación, el catálogo
        ''' lleva /Perms /DocMDP y la firma su /Reference.
        ''' </summary>
        Public Shared Function FirmarIncremental(original As Byte(), certificado As X509Certificate2, resumen As PdfSharp.Pdf.Signatures.PdfMessageDigestType,
                                                 pagina As Integer, recuadro As PdfRectangle, imagen As Byte(), razon As String, lugar As String,
                                                 contacto As String, aplicacion As String, nombre As String, nombreCampo As String,
                                                 nivel As PdfCertificationLevel, fecha As Date, giro As Integer) As Byte()
            ' Abierto para importar, PDFsharp no renumera los objetos: los que cambian se reescriben con su número
            Dim doc = PdfReader.Open(New MemoryStream(original), PdfDocumentOpenMode.Import)
            Dim firmante As New PdfSharp.Pdf.Signatures.PdfSharpDefaultSigner(certificado, resumen, Nothing)
            Dim pag = doc.Pages(Math.Max(0, Math.Min(pagina - 1, doc.PageCount - 1)))
            Dim cola = Text.Encoding.ASCII.GetString(original, Math.Max(0, original.Length - 4096), Math.Min(4096, original.Length))
            Dim siguiente = Math.Max(doc.Internals.AllObjects.Max(Function(o) PdfSharp.Pdf.Advanced.PdfInternals.GetObjectNumber(o)) + 1,
                                     CInt("0" & Text.RegularExpressions.Regex.Match(cola, "/Size\s+(\d+)").Groups(1).Value))
            Dim nFirma = siguiente, nCampo = siguiente + 1, nAspecto = siguiente + 2, nImagen = siguiente + 3, nForm = siguiente + 4
            Dim cambiados As New List(Of PdfSharp.Pdf.PdfObject)
            Dim refCampo = New PdfSharp.Pdf.PdfLiteral(nCampo & " 0 R")
            ' La anotación en la página y el campo en el formulario del catálogo (se crea si no hay)
            Dim catalogo = doc.Internals.Catalog
            cambiados.Add(catalogo)
            Agregar(doc, pag, "/Annots", refCampo, cambiados)
            Dim form = catalogo.Elements("/AcroForm")
            Dim nuevoForm = form Is Nothing
            If nuevoForm Then
                catalogo.Elements("/AcroForm") = New PdfSharp.Pdf.PdfLiteral(nForm & " 0 R")
            Else
                Dim dForm = If(TypeOf form Is PdfSharp.Pdf.Advanced.PdfReference, CType(CType(form, PdfSharp.Pdf.Advanced.PdfReference).Value, PdfSharp.Pdf.PdfDictionary), CType(form, PdfSharp.Pdf.PdfDictionary))
                If dForm.IsIndirect Then cambiados.Add(dForm)
                Agregar(doc, dForm, "/Fields", refCampo, cambiados)
                dForm.Elements("/SigFlags") = New PdfSharp.Pdf.PdfInteger(3)
            End If
            Dim referencia = ""
            If nivel <> PdfCertificationLevel.None Then
                Dim p = If(nivel = PdfCertificationLevel.NoChangesAllowed, 1, If(nivel = PdfCertificationLevel.FillForms, 2, 3))
                catalogo.Elements("/Perms") = New PdfSharp.Pdf.PdfLiteral("<</DocMDP " & nFirma & " 0 R>>")
                referencia = "/Reference[<</Type/SigRef/TransformMethod/DocMDP/TransformParams<</Type/TransformParams/P " & p & "/V/1.2>>>>]"
            End If
            ' Objetos nuevos: firma (con huecos para /ByteRange y /Contents), campo con su widget, apariencia e imagen
            Dim tamano = firmante.GetSignatureSizeAsync().Result + 2048
            Dim nuevos As New List(Of KeyValuePair(Of Integer, Byte()))
            nuevos.Add(Objeto(nFirma, "<</Type/Sig/Filter/Adobe.PPKLite/SubFilter/adbe.pkcs7.detached/Name" & Cadena(nombre) & "/Reason" & Cadena(razon) &
                              "/Location" & Cadena(lugar) & "/ContactInfo" & Cadena(contacto) & "/M(D:" & fecha.ToUniversalTime.ToString("yyyyMMddHHmmss") & "Z)" &
                              "/Prop_Build<</App<</Name/" & If(String.IsNullOrEmpty(aplicacion), "STR", aplicacion.Replace(" ", "")) & ">>>>" & referencia &
                              "/ByteRange[0 0000000000 0000000000 0000000000]/Contents<" & New String("0"c, 2 * tamano) & ">>>"))
            Dim r = If(recuadro Is Nothing, New PdfRectangle(0, 0, 0, 0), recuadro)
            nuevos.Add(Objeto(nCampo, "<</Type/Annot/Subtype/Widget/FT/Sig/T" & Cadena(nombreCampo) & "/V " & nFirma & " 0 R/F 132/P " & PdfSharp.Pdf.Advanced.PdfInternals.GetObjectNumber(pag) & " 0 R" &
                              "/Rect[" & N(r.Left) & " " & N(r.Bottom) & " " & N(r.Right) & " " & N(r.Top) & "]/AP<</N " & nAspecto & " 0 R>>>>"))
            nuevos.AddRange(Apariencia(nAspecto, nImagen, r.Width, r.Height, imagen, giro))
            If nuevoForm Then nuevos.Add(Objeto(nForm, "<</Fields[" & nCampo & " 0 R]/SigFlags 3>>"))
            ' Revisión: objetos, tabla de referencias y tráiler que apunta a la anterior
            Dim salida As New MemoryStream()
            salida.Write(original, 0, original.Length)
            If original(original.Length - 1) <> 10 Then salida.WriteByte(10)
            Dim posiciones As New SortedDictionary(Of Integer, Long)
            For Each o In cambiados.Distinct
                posiciones(PdfSharp.Pdf.Advanced.PdfInternals.GetObjectNumber(o)) = salida.Position
                doc.Internals.WriteObject(salida, o)
            Next
            For Each o In nuevos
                posiciones(o.Key) = salida.Position
                salida.Write(o.Value, 0, o.Value.Length)
            Next
            Dim xref = salida.Position
            Dim t As New Text.StringBuilder("xref" & vbLf)
            For Each p In posiciones
                t.Append(p.Key & " 1" & vbLf & p.Value.ToString("D10") & " 00000 n" & vbCrLf)
            Next
            Dim raiz = Text.RegularExpressions.Regex.Match(cola, "/Root\s+\d+\s+\d+\s+R").Value
            Dim info = Text.RegularExpressions.Regex.Match(cola, "/Info\s+\d+\s+\d+\s+R").Value
            Dim id = Text.RegularExpressions.Regex.Match(cola, "/ID\s*\[[^\]]*\]").Value
            t.Append("trailer" & vbLf & "<</Size " & (posiciones.Keys.Max + 1) & raiz & info & id & "/Prev " &
                     Text.RegularExpressions.Regex.Match(cola, "startxref\s+(\d+)", Text.RegularExpressions.RegexOptions.RightToLeft).Groups(1).Value &
                     ">>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            Dim fin = Text.Encoding.ASCII.GetBytes(t.ToString)
            salida.Write(fin, 0, fin.Length)
            ' Rango firmado: todo menos el hueco de /Contents
            Dim bytes = salida.ToArray
            Dim texto = Text.Encoding.ASCII.GetString(bytes, original.Length, bytes.Length - original.Length)
            Dim a = original.Length + texto.IndexOf("/Contents<") + 9
            Dim b = a + 2 * tamano + 2
            Dim rango = ("[0 " & a & " " & b & " " & (bytes.Length - b) & "]").PadRight(36)
            Text.Encoding.ASCII.GetBytes(rango, 0, rango.Length, bytes, original.Length + texto.IndexOf("/ByteRange[") + 10)
            Dim cubiertos As New MemoryStream()
            cubiertos.Write(bytes, 0, a)
            cubiertos.Write(bytes, b, bytes.Length - b)
            cubiertos.Position = 0
            Dim firma = firmante.GetSignatureAsync(cubiertos).Result
            Dim hex = BitConverter.ToString(firma).Replace("-", "")
            If hex.Length > 2 * tamano Then Throw New InvalidOperationException("La firma no cabe en su hueco")
            Text.Encoding.ASCII.GetBytes(hex, 0, hex.Length, bytes, a + 1)
            Return bytes
        End Function

        ' Añade un elemento a la matriz Clave del diccionario, sea directa o indirecta (la que cambia se reescribe)
        Private Shared Sub Agregar(doc As PdfSharp.Pdf.PdfDocument, d As PdfSharp.Pdf.PdfDictionary, clave As String, elemento As PdfSharp.Pdf.PdfItem, cambiados As List(Of PdfSharp.Pdf.PdfObject))
            Dim v = d.Elements(clave)
            If TypeOf v Is PdfSharp.Pdf.Advanced.PdfReference Then
                Dim m = CType(CType(v, PdfSharp.Pdf.Advanced.PdfReference).Value, PdfSharp.Pdf.PdfArray)
                m.Elements.Add(elemento)
                cambiados.Add(m)
            Else
                If v Is Nothing Then
                    v = New PdfSharp.Pdf.PdfArray(doc)
                    d.Elements(clave) = v
                End If
                CType(v, PdfSharp.Pdf.PdfArray).Elements.Add(elemento)
                cambiados.Add(d)
            End If
        End Sub

        ' Apariencia del campo: la imagen (sobre blanco) ocupa el recuadro, girada; sin imagen, sólo el marco
        Private Shared Function Apariencia(nAspecto As Integer, nImagen As Integer, ancho As Double, alto As Double, imagen As Byte(), giro As Integer) As List(Of KeyValuePair(Of Integer, Byte()))
            Dim r As New List(Of KeyValuePair(Of Integer, Byte()))
            Dim contenido As String, recursos = ""
            If imagen IsNot Nothing AndAlso imagen.Length > 0 Then
                recursos = "/Resources<</XObject<</Im0 " & nImagen & " 0 R>>>>"
                Using origen = Drawing.Image.FromStream(New MemoryStream(imagen)), bmp As New Drawing.Bitmap(origen.Width, origen.Height, Drawing.Imaging.PixelFormat.Format24bppRgb)
                    Using g = Drawing.Graphics.FromImage(bmp)
                        g.Clear(Drawing.Color.White)
                        g.DrawImage(origen, 0, 0, origen.Width, origen.Height)
                    End Using
                    Dim rgb(bmp.Width * bmp.Height * 3 - 1) As Byte
                    For y = 0 To bmp.Height - 1
                        For x = 0 To bmp.Width - 1
                            Dim c = bmp.GetPixel(x, y), i = (y * bmp.Width + x) * 3
                            rgb(i) = c.R : rgb(i + 1) = c.G : rgb(i + 2) = c.B
                        Next
                    Next
                    r.Add(Objeto(nImagen, "<</Type/XObject/Subtype/Image/Width " & bmp.Width & "/Height " & bmp.Height & "/ColorSpace/DeviceRGB/BitsPerComponent 8/Filter/FlateDecode", PdfSharp.Pdf.Filters.Filtering.FlateDecode.Encode(rgb)))
                End Using
                ' Giro antihorario en múltiplos de 90: girada 90 o 270, la imagen ocupa el recuadro con el ancho y el alto cambiados
                Dim g90 = ((giro Mod 360) + 360) Mod 360
                Dim iw = If(g90 = 90 OrElse g90 = 270, alto, ancho), ih = If(g90 = 90 OrElse g90 = 270, ancho, alto)
                Dim giros As New Dictionary(Of Integer, String) From {{0, "1 0 0 1 0 0"}, {90, "0 1 -1 0 " & N(ancho) & " 0"}, {180, "-1 0 0 -1 " & N(ancho) & " " & N(alto)}, {270, "0 -1 1 0 0 " & N(alto)}}
                contenido = "q " & giros(If(giros.ContainsKey(g90), g90, 0)) & " cm " & N(iw) & " 0 0 " & N(ih) & " 0 0 cm /Im0 Do Q"
            Else
                contenido = "0 0 0.55 RG 1 w 0.5 0.5 " & N(ancho - 1) & " " & N(alto - 1) & " re S"
            End If
            r.Insert(0, Objeto(nAspecto, "<</Type/XObject/Subtype/Form/BBox[0 0 " & N(ancho) & " " & N(alto) & "]" & recursos,
                               Text.Encoding.ASCII.GetBytes(contenido)))
            Return r
        End Function

        ' Objeto indirecto "n 0 obj ... endobj"; con datos, el diccionario (sin cerrar) lleva /Length y el flujo
        Private Shared Function Objeto(numero As Integer, diccionario As String, Optional datos As Byte() = Nothing) As KeyValuePair(Of Integer, Byte())
            Dim ms As New MemoryStream()
            Dim e = Text.Encoding.ASCII.GetBytes(numero & " 0 obj" & vbLf & diccionario & If(datos Is Nothing, "", "/Length " & datos.Length & ">>" & vbLf & "stream" & vbLf))
            ms.Write(e, 0, e.Length)
            If datos IsNot Nothing Then
                ms.Write(datos, 0, datos.Length)
                e = Text.Encoding.ASCII.GetBytes(vbLf & "endstream")
                ms.Write(e, 0, e.Length)
            End If
            e = Text.Encoding.ASCII.GetBytes(vbLf & "endobj" & vbLf)
            ms.Write(e, 0, e.Length)
            Return New KeyValuePair(Of Integer, Byte())(numero, ms.ToArray)
        End Function

        ' Cadena PDF en UTF-16BE con su marca, en hexadecimal
        Private Shared Function Cadena(s As String) As String
            Return "<FEFF" & BitConverter.ToString(Text.Encoding.BigEndianUnicode.GetBytes(If(s, ""))).Replace("-", "") & ">"
        End Function

        Private Shared Function N(x As Double) As String
            Return x.ToString("0.###", Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Shared Function Resumen(algoritmo As HashAlgorithmType) As PdfSharp.Pdf.Signatures.PdfMessageDigestType
            Select Case algoritmo
                Case HashAlgorithmType.SHA1 : Return PdfSharp.Pdf.Signatures.PdfMessageDigestType.SHA1
                Case HashAlgorithmType.SHA384 : Return PdfSharp.Pdf.Signatures.PdfMessageDigestType.SHA384
                Case HashAlgorithmType.SHA512 : Return PdfSharp.Pdf.Signatures.PdfMessageDigestType.SHA512
                Case Else : Return PdfSharp.Pdf.Signatures.PdfMessageDigestType.SHA256
            End Select
        End Function
    End Class

    Public Class PdfSignatureFieldInfo
        Public ReadOnly Property PageNumber As Integer
        Public Property Name As String = ""
        Public Property SignatureBounds As PdfRectangle
        Public Property RotationAngle As PdfAcroFormFieldRotation

        Public Sub New(pageNumber_ As Integer)
            PageNumber = pageNumber_
        End Sub
    End Class

    ''' <summary>
    ''' Datos de una firma PKCS#7: el firmante, el campo (visible o no) y los textos.
    ''' </summary>
    Public Class PdfSignatureBuilder
        Friend ReadOnly Firmante As Pkcs7Signer
        Friend ReadOnly Campo As PdfSignatureFieldInfo
        Friend Imagen As Byte()

        Public Property ApplicationName As String = ""
        Public Property CertificationLevel As PdfCertificationLevel
        Public Property ContactInfo As String = ""
        Public Property Location As String = ""
        Public Property Name As String = ""
        Public Property Reason As String = ""
        Public Property SigningTime As Date = Now

        Public Sub New(firmante_ As Pkcs7Signer, nombreCampo As String)
            Firmante = firmante_
            Campo = New PdfSignatureFieldInfo(1) With {.Name = nombreCampo}
        End Sub

        Public Sub New(firmante_ As Pkcs7Signer, campo_ As PdfSignatureFieldInfo)
            Firmante = firmante_
            Campo = campo_
        End Sub

        Public Sub SetImageData(datos As Byte())
            Imagen = datos
        End Sub
    End Class

    ''' <summary>
    ''' Firma un PDF existente y lo guarda con otro nombre.
    ''' </summary>
    Public Class PdfDocumentSigner
        Implements IDisposable

        Private _bytes As Byte()

        Public Sub New(ruta As String)
            _bytes = File.ReadAllBytes(ruta)
        End Sub

        Public Sub SaveDocument(ruta As String, firma As PdfSignatureBuilder)
            File.WriteAllBytes(ruta, Firmador.FirmarIncremental(_bytes, firma.Firmante.Certificado, Firmador.Resumen(firma.Firmante.Algoritmo), firma.Campo.PageNumber,
                              firma.Campo.SignatureBounds, firma.Imagen, firma.Reason, firma.Location, firma.ContactInfo, firma.ApplicationName,
                              firma.Name, firma.Campo.Name, firma.CertificationLevel, firma.SigningTime, firma.Campo.RotationAngle))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _bytes = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' Impresora y ajustes con que se imprime un PDF.
    ''' </summary>
    Public Class PdfPrinterSettings
        Public ReadOnly Property Settings As System.Drawing.Printing.PrinterSettings

        Public Sub New()
            Me.New(New System.Drawing.Printing.PrinterSettings())
        End Sub
        Public Sub New(ajustes As System.Drawing.Printing.PrinterSettings)
            Settings = ajustes
        End Sub
    End Class
#End Region

End Namespace
