Imports DevExpress.Office.DigitalSignatures

''' <summary>
''' Ventana de firma de __PdfFirma.WinPantallaFirmar: certificado y contraseña, método y algoritmo,
''' aprobar o rechazar, sello (imagen, posición, tamaño y giro en cm), páginas, destino y
''' protección del documento. La página y el rectángulo seleccionados en el visor llegan al abrirla.
''' </summary>
Public Class FrmFirmarPDF

    Public Sub New(pagina As Integer, rectangulo_SupIzq_cm As RectangleF)
        InitializeComponent()
        ' Every value of the signing-method enum is listed, then PdfDocumentSigner is preselected,
        ' so Metodo has a value even if the user never opens the combo.
        For Each m In [Enum].GetValues(GetType(__PdfSignSetup.MetodosFirma))
            CoMetodo.Items.Add(m)
        Next
        CoMetodo.SelectedItem = __PdfSignSetup.MetodosFirma.PdfDocumentSigner
        ' Every hash algorithm value is listed and Sha256 is preselected, so Algoritmoencriptacion
        ' also starts with a value.
        For Each h In [Enum].GetValues(GetType(HashAlgorithmType))
            CoAlgoritmo.Items.Add(h)
        Next
        CoAlgoritmo.SelectedItem = HashAlgorithmType.Sha256
        ' Index 0 is "Aprobado" and index 1 is "Rechazado"; Aprobar depends on this order.
        CoAccion.Items.AddRange({"Aprobado", "Rechazado"})
        CoAccion.SelectedIndex = 0
        ' A page of zero or less leaves TPagina as it was. An empty rectangle leaves the four
        ' position and size boxes untouched. Otherwise each value in cm is rounded to two
        ' decimals, so an X of 3.14159 shows as 3.14.
        If pagina > 0 Then TPagina.Text = pagina.ToString
        If Not rectangulo_SupIzq_cm.IsEmpty Then
            TX.Text = Math.Round(rectangulo_SupIzq_cm.X, 2).ToString
            TY.Text = Math.Round(rectangulo_SupIzq_cm.Y, 2).ToString
            TW.Text = Math.Round(rectangulo_SupIzq_cm.Width, 2).ToString
            TH.Text = Math.Round(rectangulo_SupIzq_cm.Height, 2).ToString
        End If
        TGiro.Text = "0"
    End Sub

    Public ReadOnly Property Metodo As __PdfSignSetup.MetodosFirma
        Get
            Return CType(CoMetodo.SelectedItem, __PdfSignSetup.MetodosFirma)
        End Get
    End Property

    Public ReadOnly Property Algoritmoencriptacion As HashAlgorithmType
        Get
            Return CType(CoAlgoritmo.SelectedItem, HashAlgorithmType)
        End Get
    End Property

    ''' <summary>
    ''' True for any index other than 1, so it is also True when nothing is selected (index -1).
    ''' </summary>
    Public ReadOnly Property Aprobar As Boolean
        Get
            Return CoAccion.SelectedIndex <> 1
        End Get
    End Property

    ''' <summary>
    ''' Gives the combo's displayed text, which is "Aprobado" or "Rechazado" when an item is
    ''' selected.
    ''' </summary>
    Public ReadOnly Property Accion As String
        Get
            Return CoAccion.Text
        End Get
    End Property

    Public ReadOnly Property IncrustarInfoEnFirma As Boolean
        Get
            Return ChIncrustarInfo.Checked
        End Get
    End Property

    Private Sub BCertificado_Click(sender As Object, e As EventArgs) Handles BCertificado.Click
        Dim archivo As String = Util.FormAbrirArchivo("Certificado", TRutaCertificado.Text, "Certificado (*.pfx;*.p12)|*.pfx;*.p12|Todos (*.*)|*.*")
        If archivo <> "" Then TRutaCertificado.Text = archivo
    End Sub

    Private Sub BImagen_Click(sender As Object, e As EventArgs) Handles BImagen.Click
        Dim archivo As String = Util.FormAbrirArchivo("Imagen del sello", TRutaImagen.Text, "Imágenes (*.png;*.jpg;*.bmp)|*.png;*.jpg;*.jpeg;*.bmp|Todos (*.*)|*.*")
        If archivo <> "" Then TRutaImagen.Text = archivo
    End Sub

    ''' <summary>
    ''' Only the certificate path and the stamp image path must be filled in before the dialog
    ''' returns OK; the other boxes are not checked here.
    ''' </summary>
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        If TRutaCertificado.Text = "" Then
            DarMensaje("Indique el certificado")
            Return
        End If
        If TRutaImagen.Text = "" Then
            DarMensaje("Indique la imagen del sello")
            Return
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also handles Load, so all six password and permission controls start in step with the
    ''' checkbox. Each of them is enabled only while ChProteger is checked.
    ''' </summary>
    Private Sub ChProteger_CheckedChanged(sender As Object, e As EventArgs) Handles ChProteger.CheckedChanged, MyBase.Load
        For Each c As Control In {TPasswordPropietario, TPasswordUsuario, ChPermitirImprimir, ChPermitirModificar, ChPermitirExtraerDatos, ChPermitirInteractuar}
            c.Enabled = ChProteger.Checked
        Next
    End Sub

End Class
