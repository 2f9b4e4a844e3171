' Signs PDF files with a certificate and a stamp image, either through DevExpress
' PdfDocumentSigner with a Pkcs7Signer or through PdfDocumentProcessor with a PdfSignature and
' optional AES-256 encryption. Callers build state in order: first a certificate
' (AsignarCertificado, which also stores the signing method), then the stamp image and its
' placement (AsignarImagen), then the signature definition (AsignarDefinicionFirma or the
' DefinicionFirma field). FirmarDocumento then dispatches on the stored method. The output path
' comes from DefinicionFirma.Destino, which may name a file, a folder, or a token meaning the
' source is overwritten. WinPantallaFirmar drives this from a form over several documents and
' pages, and FirmaRealizada is raised after each saved signature.
Imports System.IO
Imports DevExpress.Office.DigitalSignatures
Imports System.Security.Cryptography.X509Certificates
Imports DevExpress.Pdf
Imports TallaVik.Extensiones

Public Class __PdfFirma
    Implements IDisposable


    ''' <summary>
    ''' Signature settings read at signing time. Destino feeds DimeArchivoDestino, Accion becomes
    ''' the signature reason, and the protection flags and passwords drive either the certification
    ''' level (DocSigner path) or the encryption options (PdfSignature path).
    ''' </summary>
    Public Structure DefinicionFirmas
        Dim Destino As String
        Dim InfoContacto As String
        Dim Ubicacion As String

        Dim Aprobado As Boolean, Accion As String
        Dim Protegido As Boolean
        Dim PasswordPropietario As String, PasswordUsuario As String
        Dim PermitirImprimir As Boolean, PermitirModificar As Boolean, PermitirExtraerDatos As Boolean, PermitirRellenarCampos As Boolean
    End Structure
    ''' <summary>
    ''' Stamp image bytes passed to both signing paths; filled by AsignarImagen either as the raw
    ''' file or as a copy with text drawn on it.
    ''' </summary>
    Private _imageData() As Byte
    ''' <summary>
    ''' Position, size and rotation in radians of the visible signature; it stays Nothing until
    ''' AsignarImagen runs, so signing must come after it.
    ''' </summary>
    Private _signatureBounds As PdfOrientedRectangle
    Private _pageNumber As Integer
    ''' <summary>
    ''' Only one of these two certificate fields is filled by AsignarCertificado, matching the
    ''' chosen method; the other keeps its earlier value.
    ''' </summary>
    Private _certificadoPkcs As Pkcs7Signer
    Private _certificado As X509Certificate2

    '--------------------------------------------------------------
    Public Event FirmaRealizada(pdfOrigen As String, pdfFirmado As String, f As DefinicionFirmas, metodo As __PdfSignSetup.MetodosFirma)
    '--------------------------------------------------------------

    Private disposedValue As Boolean  ' Para detectar llamadas redundantes

    Public DefinicionFirma As DefinicionFirmas
    Private _metodoFirma As __PdfSignSetup.MetodosFirma = __PdfSignSetup.MetodosFirma.PdfDocumentSigner
    '-------------------------------------------------
    Public Shared _inch_cm As Double = 0.035277777777777776
    ''' <summary>
    ''' Starts with empty destination and contact info and an approved definition, so the reason is
    ''' "Aprobado", the location is the machine name, and protection is on with printing, extraction
    ''' and form filling allowed.
    ''' </summary>
    Sub New()
        AsignarDefinicionFirma("", "", True)
    End Sub
    ReadOnly Property MetodoFirma() As __PdfSignSetup.MetodosFirma
        Get
            Return _metodoFirma
        End Get
    End Property
    ReadOnly Property CertificadoPkcs As Pkcs7Signer
        Get
            Return _certificadoPkcs
        End Get
    End Property
    ReadOnly Property Certificado As X509Certificate2
        Get
            Return _certificado
        End Get
    End Property

    ''' <summary>
    ''' Fills DefinicionFirma from the arguments. An empty reason falls back to "Aprobado" or
    ''' "Denegado" depending on aprobado, and an empty location falls back to the computer name. It
    ''' always returns True.
    ''' </summary>
    Public Function AsignarDefinicionFirma(destino As String, infoContacto As String, aprobado As Boolean, Optional razon As String = "Aprobado", Optional ubicacion As String = "", Optional proteger As Boolean = True, Optional passwordPropietario As String = "", Optional passwordUsuario As String = "", Optional permitirImprimir As Boolean = True, Optional permitirModificar As Boolean = False, Optional permitirExtraer As Boolean = True, Optional permitirRellenarCampos As Boolean = True) As Boolean
        With DefinicionFirma
            .Destino = destino
            .InfoContacto = infoContacto
            .Aprobado = aprobado
            If razon = "" Then
                If .Aprobado Then
                    razon = "Aprobado"
                Else
                    razon = "Denegado"
                End If
            End If
            .Accion = razon
            .Ubicacion = ubicacion
            If .Ubicacion = "" Then .Ubicacion = My.Computer.Name

            .Protegido = proteger
            .PasswordPropietario = passwordPropietario
            .PasswordUsuario = passwordUsuario
            .PermitirImprimir = permitirImprimir
            .PermitirModificar = permitirModificar
            .PermitirExtraerDatos = permitirExtraer
            .PermitirRellenarCampos = permitirRellenarCampos
        End With
        Return True
    End Function
    ''' <summary>
    ''' Reads the certificate path, password, method and hash algorithm from the dialog's fields.
    ''' </summary>
    Public Function AsignarCertificado(frm As FrmFirmarPDF) As Boolean
        Return AsignarCertificado(frm.TRutaCertificado.Text, frm.TPassword.Text, frm.Metodo, frm.Algoritmoencriptacion)
    End Function
    '--------------------------------------------------
    Public Function AsignarCertificado(rutaCertificadoPfx As String, password As String, Optional metodo_ As __PdfSignSetup.MetodosFirma = __PdfSignSetup.MetodosFirma.PdfDocumentSigner, Optional encriptacion As HashAlgorithmType = HashAlgorithmType.Sha256) As Boolean

        ' The method decides which object is built: PdfDocumentSigner needs a Pkcs7Signer that
        ' uses the chosen hash algorithm, while the other method loads an X509Certificate2 and
        ' ignores encriptacion.
        If metodo_ = __PdfSignSetup.MetodosFirma.PdfDocumentSigner Then
            _certificadoPkcs = New Pkcs7Signer(rutaCertificadoPfx, password, encriptacion)

        Else
            _certificado = New X509Certificate2(rutaCertificadoPfx, password)
        End If

        ' Storing the method here is what makes FirmarDocumento pick the branch matching the
        ' certificate object just created.
        _metodoFirma = metodo_

        Return True
    End Function

    ''' <summary>
    ''' Converts the dialog's texts into numbers. Empty position or size fields fall back to 3.5,
    ''' 3.5, 7.5 and 3.2, and the embed-info checkbox is inverted into omitirTexto.
    ''' </summary>
    Public Function AsignarImagen(frm As FrmFirmarPDF) As Boolean

        Dim aprobar = frm.Aprobar, razon = frm.Accion
        Dim incrustarInfoEnFirma As Boolean = frm.IncrustarInfoEnFirma

        Dim anguloGrados = frm.TGiro.Text.A_Integer
        Dim rutaImagen As String = frm.TRutaImagen.Text
        If rutaImagen = "" OrElse Not File.Exists(rutaImagen) Then Throw New Exception("Imagen incorrecta:" & rutaImagen)
        Dim x = frm.TX.Text.A_Double
        If frm.TX.Text = "" Then x = 3.5
        Dim y = frm.TY.Text.A_Double
        If frm.TY.Text = "" Then y = 3.5
        Dim anchura = frm.TW.Text.A_Double
        If frm.TW.Text = "" Then anchura = 7.5
        Dim altura = frm.TH.Text.A_Double
        If frm.TH.Text = "" Then altura = 3.2
        Return AsignarImagen(aprobar, rutaImagen, anguloGrados, x, y, anchura, altura, Not incrustarInfoEnFirma, razon)
    End Function
    ''' <summary>
    ''' Prepares the stamp bytes and the signature rectangle. A denied signature always gets text
    ''' drawn on the image, even when omitirTexto was requested.
    ''' </summary>
    Public Function AsignarImagen(aprobar As Boolean, rutaImagen As String, Optional anguloGrados As Integer = 5, Optional x As Double = 3, Optional y As Double = 3, Optional ancho As Double = 7.2, Optional alto As Double = 2.7, Optional omitirTexto As Boolean = False, Optional accion As String = "") As Boolean

        If Not aprobar Then omitirTexto = False
        If omitirTexto Then
            _imageData = File.ReadAllBytes(rutaImagen)
        Else
            ' Draws the date and time, machine name and user name at the top-left corner in
            ' 12-point Courier New, then the action text near the bottom.
            Dim img As Image = Image.FromFile(rutaImagen)
            Dim gr As Graphics = Graphics.FromImage(img)
            Dim f As Font = New Font("Courier New", 12)

            Dim brush As SolidBrush = New SolidBrush(Color.DarkBlue)
            Dim txtFirmante As String = Format(Now(), "G") & vbNewLine & My.Computer.Name & vbNewLine & Sistema.DimeNombreUsuario()
            If aprobar Then
            End If
            gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias 'contraste del texto con el color de fondo.
            gr.DrawString(txtFirmante, f, brush, 0, 0) 'drawstring there will draw the text that you want to specify on image.
            Dim tamañoLetra As Integer, Brush_ As Brush, estilo As FontStyle
            If aprobar Then
                Brush_ = Brushes.DarkGreen
                tamañoLetra = 20
                estilo = FontStyle.Regular
            Else
                Brush_ = Brushes.Red
                estilo = FontStyle.Bold
            End If
            ' The length of the action text sets the font size, whatever branch ran above. For
            ' example, "Aprobado" (8 characters) uses 30, so it is drawn at img.Height - 60; a
            ' 15-character text uses 20 and is drawn at img.Height - 40.
            If accion.Length > 12 Then tamañoLetra = 20 Else tamañoLetra = 30
            f = New Font("MS Sans Serif", tamañoLetra, estilo)
            gr.DrawString(accion, f, Brush_, 0, img.Height - tamañoLetra * 2)

            ' The edited image is saved under a fixed temp name with the source image's extension,
            ' read back as bytes, and then deleted.
            Dim archivoTemporal = Path.GetTempPath & "Firma" & Path.GetExtension(rutaImagen)
            img.Save(archivoTemporal)
            _imageData = File.ReadAllBytes(archivoTemporal) '<---- pares con txt firmante
            File.Delete(archivoTemporal)
        End If

        ' Example: the default 5 degrees becomes about 0.0873 radians, which is the unit
        ' PdfOrientedRectangle takes.
        Dim anguloRadianes As Double = anguloGrados * (Math.PI / 180)

        'Coordenadas
        If ancho < 50 Then ' estan en cm
            x = __PdfRectangulo.__A_pdf(x)
            y = __PdfRectangulo.__A_pdf(y)
            ancho = __PdfRectangulo.__A_pdf(ancho)
            alto = __PdfRectangulo.__A_pdf(alto)
        End If
        _signatureBounds = New PdfOrientedRectangle(New PdfPoint(x, y), ancho, alto, anguloRadianes)
        Return True
    End Function
    ''' <summary>
    ''' Resolves the output path. In-place tokens or a destination equal to the source return the
    ''' source itself; a path ending in .pdf is used as given but must not exist yet; an existing
    ''' folder or an empty value gives a generated name.
    ''' </summary>
    Private Function DimeArchivoDestino(origen As String, destino As String) As String
        'Devuelve la ruta del archivo destino
        Dim rutaDestino = ""
        If destino <> "" Then
            ' Replacing "Origen}" and "Original}" makes "{ReemplazarOrigen}" and
            ' "{ReemplazarOriginal}" collapse to "{Reemplazar}", which the next check treats as
            ' overwrite.
            destino = destino.Replace("Origen}", "}")
            destino = destino.Replace("Original}", "}")
        End If
        If origen = destino OrElse destino = "{Sobreescribir}" OrElse destino = "{Reemplazar}" OrElse destino = "{Replace}" Then Return origen

        If destino <> "" AndAlso destino.Length > 4 Then
            If destino.Substring(destino.Length - 4).ToUpper = ".PDF" Then
                If File.Exists(destino) Then Throw New Exception("El archivo destino ya existe " & destino)
                Return destino
            ElseIf Directory.Exists(destino) Then
                If destino.Substring(destino.Length - 1) = "\" Then destino = destino.Substring(0, destino.Length - 1)
                rutaDestino = destino
            End If
        End If
        If rutaDestino = "" Then rutaDestino = Path.GetDirectoryName(origen)

        Dim nombrePdf = Path.GetFileNameWithoutExtension(origen)
        Dim contador As Integer = 0, pdfDestino As String
        ' Example: for C:\docs\informe.pdf with no destination, it tries
        ' C:\docs\informe_signed.pdf, then informe_signed_01.pdf up to informe_signed_99.pdf, and
        ' throws if all 100 names are taken.
        For contador = 0 To 99
            pdfDestino = rutaDestino & "\" & nombrePdf & "_signed"
            If contador > 0 Then pdfDestino = pdfDestino & "_" & Format(contador, "00")
            pdfDestino = pdfDestino & ".pdf"

            If Not File.Exists(pdfDestino) Then Return pdfDestino
        Next
        Throw New Exception("No se ha indicado el archivo destino y ya existe '" & nombrePdf & "_signed.pdf'")
    End Function

    ''' <summary>
    ''' Builds a visible signature field on _pageNumber from the rectangle set by AsignarImagen. The
    ''' timestamp in the name, such as Field_P003_..., keeps fields distinct when several pages or
    ''' signers are added.
    ''' </summary>
    Public Function FirmarDocumento_DocSigner(pdfOrigen As String, Optional ByRef pdfFirmado As String = "") As Boolean
        Dim nombreCampoDeFirma As New PdfSignatureFieldInfo(_pageNumber)
        nombreCampoDeFirma.Name = "Field_P" & Format(_pageNumber, "000") & "_" & Format(Now, "yyMMddHHmmss")
        nombreCampoDeFirma.SignatureBounds = _signatureBounds.BoundingRectangle
        ' El giro se guarda en radianes: se compara en grados
        Select Case Math.Round(_signatureBounds.Angle * 180 / Math.PI)
            Case 90
                nombreCampoDeFirma.RotationAngle = PdfAcroFormFieldRotation.Rotate90
            Case 180

                nombreCampoDeFirma.RotationAngle = PdfAcroFormFieldRotation.Rotate180
            Case 270
                nombreCampoDeFirma.RotationAngle = PdfAcroFormFieldRotation.Rotate270
            Case Else
                nombreCampoDeFirma.RotationAngle = PdfAcroFormFieldRotation.Rotate0
        End Select
        Return FirmarDocumento_DocSigner(pdfOrigen, pdfFirmado, nombreCampoDeFirma.Name, nombreCampoDeFirma)
    End Function
    ''' <summary>
    ''' Signs with the Pkcs7Signer. When campoFirma is Nothing, the signature goes into the field
    ''' named nombreCampoDeFirma with no new visible field. Any failure is rethrown wrapped as "STR
    ''' DocSigner error" with the original as inner exception.
    ''' </summary>
    Public Function FirmarDocumento_DocSigner(pdfOrigen As String, ByRef pdfFirmado As String, nombreCampoDeFirma As String, Optional campoFirma As PdfSignatureFieldInfo = Nothing) As Boolean 'Nothing para firma invisible
        Try
            Dim renombrarFinal As Boolean = False, temp As String = ""
            Using documentPkcs As New PdfDocumentSigner(pdfOrigen)
                Dim signerOptions As PdfSignatureBuilder
                If campoFirma Is Nothing Then signerOptions = New PdfSignatureBuilder(_certificadoPkcs, nombreCampoDeFirma) Else signerOptions = New PdfSignatureBuilder(_certificadoPkcs, campoFirma)
                signerOptions.SetImageData(_imageData)
                signerOptions.Location = DefinicionFirma.Ubicacion
                signerOptions.ContactInfo = DefinicionFirma.InfoContacto
                signerOptions.Name = Environment.UserName
                signerOptions.Reason = DefinicionFirma.Accion
                signerOptions.ApplicationName = "STR"
                ' On this path protection is expressed only as a certification level: form filling
                ' allowed gives FillFormsAndAnnotate, otherwise NoChangesAllowed. The passwords
                ' and the other permission flags are not applied here.
                If DefinicionFirma.Protegido Then
                    If DefinicionFirma.PermitirRellenarCampos Then
                        signerOptions.CertificationLevel = PdfCertificationLevel.FillFormsAndAnnotate
                    Else
                        signerOptions.CertificationLevel = PdfCertificationLevel.NoChangesAllowed
                    End If
                Else
                    signerOptions.CertificationLevel = PdfCertificationLevel.None
                End If
                signerOptions.SigningTime = Now ' Referencia por valor a la fecha de firma pdfFirmado. Útil para firma del mismo documento firmado por varios firmantes

                pdfFirmado = DimeArchivoDestino(pdfOrigen, DefinicionFirma.Destino)
                ' When the output equals the source, the signer writes to a temp file with the
                ' same file name while the source is still open in the Using block. The copy back
                ' over the source happens only after the block ends.
                If pdfFirmado = pdfOrigen Then
                    renombrarFinal = True
                    temp = Path.GetTempPath & Path.GetFileName(pdfOrigen)
                    If File.Exists(temp) Then File.Delete(temp)
                    pdfFirmado = temp
                End If
                documentPkcs.SaveDocument(pdfFirmado, signerOptions) ' Save the document to the specified destination pdfFirmado.
            End Using
            ' The temp copy replaces the source and is deleted, and pdfFirmado is set back to the
            ' source path so the caller and the event see the final location.
            If renombrarFinal Then
                File.Copy(pdfFirmado, pdfOrigen, True)
                File.Delete(pdfFirmado)
                pdfFirmado = pdfOrigen
            End If
            RaiseEvent FirmaRealizada(pdfOrigen, pdfFirmado, DefinicionFirma, __PdfSignSetup.MetodosFirma.PdfDocumentSigner)
            Return True
        Catch ex As Exception
            Throw New Exception("STR DocSigner error", ex)
        End Try
    End Function
    ''' <summary>
    ''' Runs the whole sequence from a settings object: certificate, image, and a definition built
    ''' field by field (not through AsignarDefinicionFirma). ReemplazarOriginal forces in-place
    ''' output through the "{ReemplazarOrigen}" token.
    ''' </summary>
    Public Function FirmarDocumento(s As __PdfSignSetup, aprobar As Boolean, pdfOrigen As String, Optional ByRef pdfFirmado As String = "") As Boolean

        pdfFirmado = ""
        If Not AsignarCertificado(s.Certificado, s.Password, s.Metodo, s.Encriptacion) Then Return False
        Dim accion = s.Accion
        If accion = "" Then
            If aprobar Then accion = "Aprobado" Else accion = "Denegado"
        End If
        If Not AsignarImagen(aprobar, s.RutaImagen, s.Giro, s.X_cm, s.Y_cm, s.W_cm, s.H_cm, Not s.IncrustarInfoEnImagen, accion) Then Return False

        With DefinicionFirma
            .Aprobado = aprobar
            .Accion = accion
            .InfoContacto = s.Email
            ' The location is always the computer name on this path, because it is cleared and
            ' then refilled.
            .Ubicacion = ""
            If .Ubicacion = "" Then .Ubicacion = My.Computer.Name
            .Destino = s.Destino
            If s.ReemplazarOriginal Then .Destino = "{ReemplazarOrigen}"
            .Protegido = s.Proteger
            .PasswordPropietario = s.PasswordPropietario
            .PasswordUsuario = s.PasswordUsuario
            .PermitirImprimir = s.PermitirImprimir
            .PermitirModificar = s.PermitirModificar
            .PermitirExtraerDatos = s.PermitirExtraerDatos
            .PermitirRellenarCampos = s.PermitirRellenarCampos
        End With
        Return FirmarDocumento(pdfOrigen, s.Pagina, pdfFirmado)
    End Function

    ''' <summary>
    ''' _pageNumber must be set before dispatch, because both signing paths read it instead of
    ''' taking a page argument.
    ''' </summary>
    Public Function FirmarDocumento(pdfOrigen As String, pagina As Integer, Optional ByRef pdfFirmado As String = "") As Boolean
        _pageNumber = pagina

        If MetodoFirma = __PdfSignSetup.MetodosFirma.PdfDocumentSigner Then
            Return FirmarDocumento_DocSigner(pdfOrigen, pdfFirmado)
        End If
        Return FirmarDocumento_PdfSignature(pdfOrigen, pdfFirmado)
    End Function
    ''' <summary>
    ''' Attaches the signature and, when DefinicionFirma is protected, maps each permission flag of
    ''' f to Allowed or NotAllowed and encrypts with AES-256 using f's owner and user passwords.
    ''' </summary>
    Private Function _PdfSaveOptions(signature As PdfSignature, f As DefinicionFirmas) As PdfSaveOptions
        Dim saveOptions As New PdfSaveOptions
        saveOptions.Signature = signature
        If DefinicionFirma.Protegido Then
            Dim e As New PdfEncryptionOptions
            If f.PermitirImprimir Then e.PrintingPermissions = PdfDocumentPrintingPermissions.Allowed Else e.PrintingPermissions = PdfDocumentPrintingPermissions.NotAllowed
            If f.PermitirExtraerDatos Then e.DataExtractionPermissions = PdfDocumentDataExtractionPermissions.Allowed Else e.DataExtractionPermissions = PdfDocumentDataExtractionPermissions.NotAllowed
            If f.PermitirModificar Then e.ModificationPermissions = PdfDocumentModificationPermissions.Allowed Else e.ModificationPermissions = PdfDocumentModificationPermissions.NotAllowed
            If f.PermitirRellenarCampos Then e.InteractivityPermissions = PdfDocumentInteractivityPermissions.FormFillingAndSigning Else e.InteractivityPermissions = PdfDocumentInteractivityPermissions.NotAllowed
            e.OwnerPasswordString = f.PasswordPropietario
            e.UserPasswordString = f.PasswordUsuario
            e.Algorithm = PdfEncryptionAlgorithm.AES256
            saveOptions.EncryptionOptions = e
        End If
        Return saveOptions
    End Function
    ''' <summary>
    ''' Uses the X509Certificate2 with the image, page and oriented rectangle directly, so any
    ''' rotation angle is kept here, unlike the DocSigner path. Encryption is applied on save.
    ''' </summary>
    Private Function FirmarDocumento_PdfSignature(pdfOrigen As String, Optional ByRef pdfFirmado As String = "") As Boolean
        Dim signature As New DevExpress.Pdf.PdfSignature(_certificado, _imageData, _pageNumber, _signatureBounds)
        signature.Location = DefinicionFirma.Ubicacion
        signature.ContactInfo = DefinicionFirma.InfoContacto
        signature.Reason = DefinicionFirma.Accion
        Dim saveOptions = _PdfSaveOptions(signature, DefinicionFirma)
        pdfFirmado = DimeArchivoDestino(pdfOrigen, DefinicionFirma.Destino)
        ' An in-place destination makes the processor save onto the file it loaded from.
        Dim pdfProcessor As New PdfDocumentProcessor
        pdfProcessor.LoadDocument(pdfOrigen)
        pdfProcessor.SaveDocument(pdfFirmado, saveOptions)
        pdfProcessor.CloseDocument()
        RaiseEvent FirmaRealizada(pdfOrigen, pdfFirmado, DefinicionFirma, __PdfSignSetup.MetodosFirma.PdfSignature)
        Return True
    End Function


    ''' <summary>
    ''' Opens the signing dialog, pre-filled with the page and top-left rectangle in cm when the
    ''' rectangle has one. Each non-blank document is signed on the chosen pages, and the outputs
    ''' are stored at the same index in docGenerados; skipped entries stay Nothing.
    ''' </summary>
    Public Function WinPantallaFirmar(documentos() As String, rectangulo As __PdfRectangulo, Optional ByRef docGenerados() As String = Nothing) As Boolean
        Dim pagina As Integer
        Dim rectangulo_SupIzq As RectangleF 'Los parametros pueden sobreescribirse con las coordenadas desde la pantalla de firma
        If rectangulo.Hay Then
            pagina = rectangulo.PaginaIni
            rectangulo_SupIzq = rectangulo.Rectangulo_SupIzq_cm
        End If
        Dim frm As New FrmFirmarPDF(pagina, rectangulo_SupIzq)

        If frm.ShowDialog = DialogResult.OK Then
            If AsignarCertificado(frm) Then
                ReDim docGenerados(documentos.GetUpperBound(0))
                Dim docs = 0, inc = 0
                For c = 0 To documentos.GetUpperBound(0)
                    Dim docGenerado = ""
                    Dim docOrigen As String = documentos(c)
                    If String.IsNullOrWhiteSpace(docOrigen) Then Continue For
                    If FirmarPaginas(frm, docOrigen, docGenerado) Then
                        docGenerados(c) = docGenerado
                        docs += 1
                    Else
                        inc += 1
                    End If
                Next
                ' One failed document throws, even if others succeeded. The result is False only
                ' when nothing was signed, for example when every entry is blank.
                If inc > 0 Then Throw New Exception("Error firmando " & inc & " documentos")
                If docs > 0 Then Return True
                Return False
            Else
                Throw New System.Exception("Certificado o clave incorrectos")
            End If

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Parses the page list from the dialog (blank means page 1) and skips pages beyond the
    ''' document's page count.
    ''' </summary>
    Public Function FirmarPaginas(frm As FrmFirmarPDF, docOrigen As String, ByRef docGenerado As String) As Boolean
        Dim t = frm.TPagina.Text
        If String.IsNullOrWhiteSpace(t) Then t = "1"
        Dim pags() = Impresora.__ArrayNumerosPaginas(t)
        If pags Is Nothing Then Throw New Exception("Número página incorrecto")
        If AsignarImagen(frm) Then

            Dim destino = frm.TDestino.Text
            If frm.ChSobreescribir.Checked Then destino = "{ReemplazarOrigen}"
            Dim docProtegido = True


            Dim docs = 0, inc = 0
            Dim totPags = __PdfProcessor.__NumeroPaginas(docOrigen)
            For Each p In pags
                If p > totPags Then Continue For
                If FirmarPagina(p, destino, frm, docOrigen, docGenerado) Then
                    docs += 1
                    ' After the first signed page, later pages sign the generated file in place,
                    ' so all signatures pile up in one output. docProtegido becomes False after
                    ' the first success, so this switch happens only once.
                    If docProtegido Then
                        docOrigen = docGenerado
                        destino = "{Sobreescribir}"
                    End If
                    docProtegido = False
                Else
                    inc += 1
                End If
            Next
            If docs > 0 Then Return True Else Return False
        Else
            Throw New Exception("Imagen incorrecta")
        End If
    End Function
    ''' <summary>
    ''' Rebuilds DefinicionFirma from the dialog for each page, with an empty location so it falls
    ''' back to the computer name. That definition is then signed through FirmarDocumento, so the
    ''' current method decides the path.
    ''' </summary>
    Private Function FirmarPagina(pagina As Integer, destino As String, frm As FrmFirmarPDF, docOrigen As String, ByRef docGenerado As String) As Boolean
        Dim email As String = frm.TEmail.Text, proteger = frm.ChProteger.Checked
        If AsignarDefinicionFirma(destino, email, frm.Aprobar, frm.Accion, "", proteger, frm.TPasswordPropietario.Text, frm.TPasswordUsuario.Text, frm.ChPermitirImprimir.Checked, frm.ChPermitirModificar.Checked, frm.ChPermitirExtraerDatos.Checked, frm.ChPermitirInteractuar.Checked) Then
            If FirmarDocumento(docOrigen, pagina, docGenerado) Then Return True Else Return False
        End If
        Throw New Exception("Definición de firma incorrecta")
    End Function


#Region "IDisposable Support"

    ' PROTEGIDO
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the X509Certificate2 is disposed; the image bytes and rectangle are released, and
        ' the flag makes repeated calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                ' Dispose other managed state (managed objects).
                If _certificado IsNot Nothing Then
                    _certificado.Dispose()
                    _certificado = Nothing
                End If
            End If

            _signatureBounds = Nothing
            _imageData = Nothing
            Me.disposedValue = True
        End If
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
