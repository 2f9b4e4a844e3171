''' <summary>
''' Visor de PDF para colocar dentro de cualquier contenedor (Util.MostrarArchivo). Lleva un
''' PdfViewer que ocupa todo el control y avisa con CambiaNumeroPagina cuando el usuario pasa a
''' otra página (rueda, teclado o ratón).
''' </summary>
Public Class StrPdfViewer
    Inherits System.Windows.Forms.UserControl

    Public Event CambiaNumeroPagina(pagina As Integer)

    Public WithEvents PdfViewer As DevExpress.XtraPdfViewer.PdfViewer

    Private _ultimaPagina As Integer

    Public Sub New()
        PdfViewer = New DevExpress.XtraPdfViewer.PdfViewer
        PdfViewer.Dock = DockStyle.Fill
        Me.Controls.Add(PdfViewer)
    End Sub

    ''' <summary>
    ''' El archivo cargado en el visor; vacío si no hay ninguno.
    ''' </summary>
    Public ReadOnly Property Archivo As String
        Get
            If PdfViewer.DocumentFilePath Is Nothing Then Return ""
            Return PdfViewer.DocumentFilePath
        End Get
    End Property

    Private Sub ComprobarPagina()
        Try
            Dim pagina As Integer = PdfViewer.CurrentPageNumber
            If pagina <> _ultimaPagina Then
                _ultimaPagina = pagina
                RaiseEvent CambiaNumeroPagina(pagina)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PdfViewer_Cambio(sender As Object, e As EventArgs) Handles PdfViewer.MouseWheel, PdfViewer.MouseUp, PdfViewer.KeyUp
        ComprobarPagina()
    End Sub

    Private Sub PdfViewer_DocumentChanged(sender As Object, e As DevExpress.XtraPdfViewer.PdfDocumentChangedEventArgs) Handles PdfViewer.DocumentChanged
        _ultimaPagina = 0
        ComprobarPagina()
    End Sub

End Class
