' A PDF viewer control built on the DevExpress PdfViewer that adds a rectangular selection,
' signing through a signing helper, and extraction of the image under the selection. Each
' constructor creates the selection object and forwards its NuevaSeleccion event with the viewer
' as sender; the helper's FirmaRealizada event is forwarded the same way. A processor over the
' file on disk is built when PdfProcessor is first read and is dropped whenever the document
' changes or closes, so the next read rebuilds it for the current DocumentFilePath. Firmar closes
' the document, signs it, and then reopens either the signed output or the original.
Imports EVROLIN
Imports DevExpress.Pdf
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraBars.Alerter


Public Class __StrVisorPdf
    Inherits PdfViewer

#Region "Eventos expuestos por las clases internas"

    Public Event NuevaSeleccion(sender As __StrVisorPdf, e As System.Windows.Forms.MouseEventArgs)
    ''' <summary>
    ''' Replaces the rectangle as sender with the viewer, so subscribers receive the control itself.
    ''' </summary>
    Public Sub Visor_NuevaSeleccion(sender As __PdfRectangulo, e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent NuevaSeleccion(Me, e)
    End Sub

    Public Event FirmaRealizada(pdfOrigen As String, pdfFirmado As String, f As __PdfFirma.DefinicionFirmas, metodo As __PdfSignSetup.MetodosFirma)
    ''' <summary>
    ''' Attached in the PdfFirma getter, not in the constructors, so a helper passed to the
    ''' constructor forwards nothing until PdfFirma is first read.
    ''' </summary>
    Private Sub _pdfFirma_FirmaRealizada(pdfOrigen As String, pdfFirmado As String, f As __PdfFirma.DefinicionFirmas, metodo As __PdfSignSetup.MetodosFirma)
        RaiseEvent FirmaRealizada(pdfOrigen, pdfFirmado, f, metodo)
    End Sub

#End Region

#Region "Manejo de PdfFirma y PdfProcessor"
    ''' <summary>
    ''' Drops the processor so that the next PdfProcessor read opens the newly loaded file instead
    ''' of the previous one.
    ''' </summary>
    Public Sub Visor_DocumentChanged(sender As Object, e As PdfDocumentChangedEventArgs) Handles MyBase.DocumentChanged
        If _PdfProcessor IsNot Nothing Then
            _PdfProcessor.Cerrar()
            _PdfProcessor = Nothing
        End If
    End Sub


    Public Sub Visor_DocumentClosing(sender As Object, e As PdfDocumentClosingEventArgs) Handles MyBase.DocumentClosing
        If _PdfProcessor IsNot Nothing Then
            _PdfProcessor.Cerrar()
            _PdfProcessor = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Either supplied by the second constructor or created on the first PdfFirma read.
    ''' </summary>
    Private WithEvents _pdfFirma As __PdfFirma
    ''' <summary>
    ''' True only when the getter created the helper itself rather than receiving it from a
    ''' constructor.
    ''' </summary>
    Private _pdfFirmaCreado As Boolean
    ''' <summary>
    ''' Guards the AddHandler so it runs once; without it, every read of PdfFirma would add another
    ''' handler and FirmaRealizada would be raised several times per signature.
    ''' </summary>
    Private _eventoCreado_FirmaRealizada As Boolean
    Public ReadOnly Property PdfFirma As __PdfFirma
        Get
            If _pdfFirma Is Nothing Then
                _pdfFirma = New __PdfFirma()
                _pdfFirmaCreado = True
            End If
            If _eventoCreado_FirmaRealizada Then
                'NADA
            Else
                AddHandler _pdfFirma.FirmaRealizada, AddressOf _pdfFirma_FirmaRealizada
                _eventoCreado_FirmaRealizada = True
            End If
            Return _pdfFirma
        End Get
    End Property

    Dim _PdfProcessor As __PdfProcessor
    ''' <summary>
    ''' Returns Nothing when DocumentFilePath does not name an existing file, which callers use as
    ''' "no document". An existing processor that is no longer Conectado is reloaded with
    ''' CargarArchivo rather than rebuilt.
    ''' </summary>
    Public ReadOnly Property PdfProcessor As __PdfProcessor
        Get
            If _PdfProcessor Is Nothing Then
                Dim archivo As String = DocumentFilePath
                If System.IO.File.Exists(archivo) Then
                    _PdfProcessor = New __PdfProcessor(archivo)
                End If
            ElseIf _PdfProcessor.Conectado = False Then
                _PdfProcessor.CargarArchivo()
            End If
            Return _PdfProcessor
        End Get
    End Property
#End Region

#Region "Propiedades"
    Private Property _Seleccion As __PdfRectangulo
    Public ReadOnly Property Seleccion As __PdfRectangulo
        Get
            Return _Seleccion
        End Get
    End Property

    Public ReadOnly Property HaySeleccion As Boolean
        Get
            ' Seleccion is created in both constructors, so this does not need a null check.
            Return Seleccion.Hay
        End Get
    End Property


    Public Property PaginaActual As Integer
        Get
            Return CurrentPageNumber
        End Get
        Set(value As Integer)
            CurrentPageNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Set by AbrirArchivo only when esElArchivoInicial is True, and by Firmar before it signs.
    ''' </summary>
    Private _archivoInicial As String

    Public ReadOnly Property ArchivoInicial As String
        Get
            Return _archivoInicial
        End Get
    End Property

    ''' <summary>
    ''' Holds the first path returned by a successful signing. It is not cleared when signing is
    ''' cancelled.
    ''' </summary>
    Private _archivoInicialFirmado As String

    Public ReadOnly Property ArchivoInicialFirmado As String
        Get
            Return _archivoInicialFirmado
        End Get
    End Property
#End Region

#Region "Métodos"
    Public Sub New()
        MyBase.New()
        _Seleccion = New __PdfRectangulo(Me, True)
        AddHandler _Seleccion.NuevaSeleccion, AddressOf Visor_NuevaSeleccion
    End Sub
    ''' <summary>
    ''' Passing Nothing leaves the helper to be created on the first PdfFirma read.
    ''' </summary>
    Public Sub New(pdfFirma_ As __PdfFirma)
        MyBase.New()
        If pdfFirma_ Is Nothing Then
            'Crear una instancia cuando se la llame la primera vez
        Else
            _pdfFirma = pdfFirma_
        End If
        _Seleccion = New __PdfRectangulo(Me, True)
        AddHandler _Seleccion.NuevaSeleccion, AddressOf Visor_NuevaSeleccion
    End Sub

    Public Function AbrirArchivo(archivo As String, Optional esElArchivoInicial As Boolean = True) As Boolean
        Try
            ' If LoadDocument throws, the assignment below is skipped, so ArchivoInicial keeps its
            ' previous value.
            Me.LoadDocument(archivo)
            If esElArchivoInicial Then
                _archivoInicial = archivo
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Public Function Firmar() As Boolean
        Try
            Dim archivoPdf As String = DocumentFilePath
            If archivoPdf = "" Then
                Util.DarMensaje("No hay documento")
                Return False
            End If
            Try
                Dim firmados() As String = Nothing

                ' The path is captured before CloseDocument, because it is read from the viewer.
                _archivoInicial = archivoPdf

                ' Closed before signing; each branch below, including the exception handler,
                ' reopens a document afterwards.
                Me.CloseDocument()

                ' Sends a single-file array and the current selection; the helper fills firmados,
                ' and only its first element is used.
                If PdfFirma.WinPantallaFirmar(New String() {archivoPdf}, Seleccion, firmados) Then
                    Util.DarMensaje("¡Firma correcta!")
                    _archivoInicialFirmado = firmados(0)
                    ' False keeps ArchivoInicial pointing at the unsigned file.
                    AbrirArchivo(firmados(0), False)
                    Return True
                Else
                    AbrirArchivo(archivoPdf)
                    Util.DarMensaje("  ***  Firma cancelada ***")
                    Return False
                End If
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical)
                AbrirArchivo(archivoPdf)
                Return False
            End Try
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when an image was found and copied to the clipboard; every other case
    ''' shows a message and returns False.
    ''' </summary>
    Public Function SeleccionExtraerImagenPortapapeles() As Boolean
        If Seleccion Is Nothing OrElse Not Seleccion.Hay Then
            Util.DarMensaje("Seleccione antes la imagen a extraer")
        ElseIf PdfProcessor Is Nothing Then
            Util.DarMensaje("No hay documento")
        Else
            ' Area_pdf is handed to the processor, and a Nothing result is reported as "no image
            ' in the selection".
            Dim bmp As Bitmap = PdfProcessor.ExtraerImagen(Seleccion.Area_pdf)
            If bmp Is Nothing Then
                Util.DarMensaje("No hay imagen en la selección")
            Else
                System.Windows.Forms.Clipboard.SetImage(bmp)
                Util.DarMensaje("Ok")
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Also copies the image to the clipboard. When archivo is empty, a save dialog asks for the
    ''' path, and the chosen path goes back to the caller through ByRef.
    ''' </summary>
    Public Function SeleccionExtraerImagen(Optional ByRef archivo As String = "") As Boolean
        If Seleccion Is Nothing OrElse Not Seleccion.Hay Then
            Util.DarMensaje("Seleccione antes la imagen a extraer")
        ElseIf PdfProcessor Is Nothing Then
            Util.DarMensaje("No hay documento")
        Else
            Dim bmp As Bitmap = PdfProcessor.ExtraerImagen(Seleccion.Area_pdf)
            If bmp Is Nothing Then
                Util.DarMensaje("No hay imagen en la selección")
            Else
                System.Windows.Forms.Clipboard.SetImage(bmp)
                If archivo = "" Then
                    archivo = Util.FormGuardarArchivo("Guardar archivo", "", "Bmp|*.bmp|Jpg|*.jpg|Png|*.png|Tiff|*.tif")
                End If

                If String.IsNullOrWhiteSpace(archivo) Then
                    Util.DarMensaje("Cancelado")
                Else
                    ' The extension picks the format, case-insensitively. For example, "scan.JPEG"
                    ' gives "jpeg" and is saved as Jpeg. Gif is handled even though the dialog
                    ' filter does not offer it. Any other extension uses Save without an explicit
                    ' format.
                    Select Case EVROLIN.Sistema.Archivo.ExtensionSinPunto(archivo).ToLower
                        Case "bmp"
                            bmp.Save(archivo, System.Drawing.Imaging.ImageFormat.Bmp)
                        Case "jpg", "jpeg"
                            bmp.Save(archivo, System.Drawing.Imaging.ImageFormat.Jpeg)
                        Case "gif"
                            bmp.Save(archivo, System.Drawing.Imaging.ImageFormat.Gif)
                        Case "png"
                            bmp.Save(archivo, System.Drawing.Imaging.ImageFormat.Png)
                        Case "tif", "tiff"
                            bmp.Save(archivo, System.Drawing.Imaging.ImageFormat.Tiff)
                        Case Else
                            bmp.Save(archivo)
                    End Select
                    Util.DarAlerta(Nothing, "PDF", "Imagen creada" & vbCrLf & archivo, "", Nothing, Nothing, 7000, AlertFormLocation.BottomRight)
                    Return True
                End If

            End If
        End If
        Return False
    End Function
#End Region

End Class
