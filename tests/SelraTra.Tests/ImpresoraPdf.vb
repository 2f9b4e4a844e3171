''' <summary>
''' La impresora cups-pdf deja cada trabajo como un PDF en ~/PDF: la prueba que imprime busca el suyo por una marca
''' de su texto (la impresora puede estar escribiendo otros a la vez).
''' </summary>
Public Module ImpresoraPdf

    ''' <summary>
    ''' Devuelve el PDF escrito desde Inicio cuyo texto (sin espacios) lleva Marca, con ese texto y sus páginas, o
    ''' Nothing si no llega en 30 s.
    ''' </summary>
    Public Function PdfConMarca(Marca As String, Inicio As Date, Optional ByRef Texto As String = Nothing, Optional ByRef Paginas As Integer = 0) As String
        Dim carpeta As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        For i = 1 To 60
            Threading.Thread.Sleep(500)
            If Not IO.Directory.Exists(carpeta) Then Continue For
            For Each pdf In IO.Directory.GetFiles(carpeta, "*.pdf").Where(Function(a) IO.File.GetLastWriteTime(a) >= Inicio)
                Dim t As String = Nothing
                Try
                    Using doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
                        t = String.Join(vbLf, doc.GetPages.Select(Function(p) p.Text)).Replace(" ", "")
                        ' La fuente junta "ff" en una ligadura (U+FB00), que la marca puede llevar
                        t = t.Replace(ChrW(&HFB00), "ff")
                        Paginas = doc.NumberOfPages
                    End Using
                Catch ex As Exception
                    ' El PDF aún se está escribiendo
                End Try
                If t IsNot Nothing AndAlso t.Contains(Marca) Then
                    Texto = t
                    Return pdf
                End If
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' El texto (sin espacios) y las páginas del PDF escrito desde Inicio que lleva Marca, que se borra; o Nothing si
    ''' no llega en 30 s.
    ''' </summary>
    Public Function TextoDelPdf(Marca As String, Inicio As Date, Optional ByRef Paginas As Integer = 0) As String
        Dim texto As String = Nothing
        Dim pdf As String = PdfConMarca(Marca, Inicio, texto, Paginas)
        If pdf IsNot Nothing Then IO.File.Delete(pdf)
        Return texto
    End Function

End Module
