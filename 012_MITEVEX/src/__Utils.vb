' Builds DevExpress SuperToolTips: a title item when a title is given, then a text item that can
' carry an SVG image, and Nothing when both texts are blank. A private overload turns an image key
' into an SvgImage through __Imagenes in the "{Images}" folder, then delegates.
Imports DevExpress.Utils
Imports DevExpress.Utils.Svg

Partial Public Class __DX
    Public Class __Utils
        Public Class __SuperToolTip
            Public Shared Function __Nuevo(texto As String, Optional titulo As String = "", Optional imagenSvg As SvgImage = Nothing) As SuperToolTip
                If String.IsNullOrWhiteSpace(texto) AndAlso String.IsNullOrWhiteSpace(titulo) Then
                    Return Nothing
                Else
                    Dim stt As New SuperToolTip()
                    If Not String.IsNullOrWhiteSpace(titulo) Then
                        Dim tituloItem = New ToolTipTitleItem() With {.Text = titulo}
                        stt.Items.Add(tituloItem)
                    End If
                    If Not String.IsNullOrWhiteSpace(texto) Then
                        Dim textoItem = New ToolTipItem() With {.Text = texto}
                        If imagenSvg IsNot Nothing Then textoItem.ImageOptions.SvgImage = imagenSvg
                        stt.Items.Add(textoItem)
                    End If
                    Return stt
                End If
            End Function
            ''' <summary>
            ''' A Nothing or empty key skips the lookup. The image sits on the text item, so it is
            ''' dropped when texto is blank.
            ''' </summary>
            Private Shared Function __Nuevo(texto As String, titulo As String, claveImagenSvg As String) As SuperToolTip
                Dim img As SvgImage
                If claveImagenSvg <> "" Then
                    Dim archivo As String = __Imagenes.__DimeArchivoEnCarpeta(claveImagenSvg, "{Images}")
                    img = __Imagenes.__DimeImagenSvg(archivo)
                Else
                    img = Nothing
                End If
                Return __Nuevo(texto, titulo, img)
            End Function
        End Class
    End Class
End Class
