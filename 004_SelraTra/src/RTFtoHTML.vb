Imports System.Text

''' <summary>
''' Convierte el RTF del editor en un documento HTML: un párrafo por cada \par, con negrita, cursiva,
''' subrayado, tamaño, color y alineación. Los espacios se conservan para que las columnas de los
''' informes no se muevan. Se asigna rtf y se lee html.
''' </summary>
Public Class RTFtoHTML

    ''' <summary>
    ''' Input text. Nothing is parsed until html is read.
    ''' </summary>
    Public Property rtf As String

    ''' <summary>
    ''' Each read runs Convertir again on the current rtf with no caching, so read it once if the
    ''' result is needed several times.
    ''' </summary>
    Public ReadOnly Property html As String
        Get
            Return Convertir(Me.rtf)
        End Get
    End Property

#Region "Conversión"

    ''' <summary>
    ''' Formato vigente dentro de un grupo { } del RTF.
    ''' </summary>
    Private Class Estado
        Public Negrita As Boolean
        Public Cursiva As Boolean
        Public Subrayado As Boolean
        ''' <summary>
        ''' Size in half-points, as \fs gives it: \fs24 becomes font-size:12pt. 0 means no size is
        ''' written.
        ''' </summary>
        Public TamaMedioPunto As Integer
        ''' <summary>
        ''' Index into the colour table. 0 or an index outside the table gives no colour style.
        ''' </summary>
        Public Color As Integer
        Public Alineacion As String = "left"
        ''' <summary>
        ''' True while inside a destination whose text is dropped. Nested groups inherit it through
        ''' Copia, and it ends when the group closes.
        ''' </summary>
        Public Omitir As Boolean
        ''' <summary>
        ''' Marks only the group that opened \colortbl. It is cleared on every new group, so nested
        ''' groups do not inherit it.
        ''' </summary>
        Public TablaColores As Boolean
        Public Uc As Integer = 1

        ''' <summary>
        ''' A shallow copy is enough because every field is a value or an immutable string. Push and
        ''' pop of copies give each { } group its own formatting.
        ''' </summary>
        Public Function Copia() As Estado
            Return DirectCast(Me.MemberwiseClone, Estado)
        End Function

        ''' <summary>
        ''' The same state always yields the same string, which lets Escribir compare strings to
        ''' decide when a new span is needed. For example, bold with \fs20 gives
        ''' "font-weight:bold;font-size:10pt;".
        ''' </summary>
        Public Function Estilo(colores As List(Of String)) As String
            Dim s As String = ""
            If Negrita Then s &= "font-weight:bold;"
            If Cursiva Then s &= "font-style:italic;"
            If Subrayado Then s &= "text-decoration:underline;"
            If TamaMedioPunto > 0 Then s &= "font-size:" & (TamaMedioPunto / 2).ToString(Globalization.CultureInfo.InvariantCulture) & "pt;"
            If Color > 0 And Color < colores.Count Then
                If colores(Color) <> "" Then s &= "color:" & colores(Color) & ";"
            End If
            Return s
        End Function
    End Class

    ' Destinos cuyo contenido no es texto del documento
    Private Shared ReadOnly DestinosOmitidos As String() = {"fonttbl", "stylesheet", "info", "pict", "object", "header", "footer",
        "headerl", "headerr", "footerl", "footerr", "listtable", "listoverridetable", "rsidtbl", "generator", "xmlnstbl",
        "themedata", "colorschememapping", "latentstyles", "datastore", "fldinst", "filetbl", "revtbl", "pgdsctbl"}

    ''' <summary>
    ''' Works in a single pass over the characters. The current group's state is est and the outer
    ''' groups wait on pila. Text goes into parrafo, finished paragraphs go into cuerpo, and the
    ''' result is wrapped in a fixed HTML page at the end.
    ''' </summary>
    Private Shared Function Convertir(Texto As String) As String
        Dim cuerpo As New StringBuilder
        Dim parrafo As New StringBuilder
        Dim colores As New List(Of String)
        ' Red, green and blue of the colour table entry being read. -1 means that component has
        ' not been given yet.
        Dim colorActual As Integer() = {-1, -1, -1}
        Dim pila As New Stack(Of Estado)
        Dim est As New Estado
        ' Nothing means no span has been decided yet in this paragraph. An empty string means text
        ' is being written without a span.
        Dim estiloAbierto As String = Nothing
        ' Code page used to turn \'hh bytes into characters until \ansicpg replaces it.
        Dim codificacion As Encoding = Encoding.GetEncoding(28591)
        Dim saltar As Integer = 0

        If Texto Is Nothing Then Texto = ""

        ' Añade un carácter del documento al párrafo, abriendo un span cuando cambia el formato
        Dim Escribir = Sub(c As String)
                           If est.Omitir Then Return
                           If saltar > 0 Then
                               saltar -= 1
                               Return
                           End If
                           Dim estilo = est.Estilo(colores)
                           ' A span is closed and a new one opened only when the style changes, so
                           ' a run of equally formatted characters shares a single span.
                           If estiloAbierto Is Nothing OrElse estilo <> estiloAbierto Then
                               If estiloAbierto IsNot Nothing AndAlso estiloAbierto <> "" Then parrafo.Append("</span>")
                               If estilo <> "" Then parrafo.Append("<span style=""" & estilo & """>")
                               estiloAbierto = estilo
                           End If
                           ' Escapes the characters that would break the markup.
                           Select Case c
                               Case "&" : parrafo.Append("&amp;")
                               Case "<" : parrafo.Append("&lt;")
                               Case ">" : parrafo.Append("&gt;")
                               Case Else : parrafo.Append(c)
                           End Select
                       End Sub

        ' Closes any open span and writes the paragraph with the alignment in force at the moment
        ' it closes. The extra text is appended inside the style attribute.
        Dim CerrarParrafo = Sub(extra As String)
                                If estiloAbierto IsNot Nothing AndAlso estiloAbierto <> "" Then parrafo.Append("</span>")
                                estiloAbierto = Nothing
                                cuerpo.Append("<p style=""text-align:" & est.Alineacion & extra & """>")
                                cuerpo.Append(parrafo.ToString)
                                cuerpo.Append("</p>" & vbCrLf)
                                parrafo.Clear()
                            End Sub

        Dim i As Integer = 0
        Dim n As Integer = Texto.Length
        Do While i < n
            Dim c As Char = Texto(i)
            Select Case c
                Case "{"c
                    ' The outer state waits on the stack and the group works on a copy, so
                    ' formatting changed inside the group is undone at the matching }.
                    pila.Push(est)
                    est = est.Copia
                    est.TablaColores = False
                    i += 1
                Case "}"c
                    ' A } with nothing on the stack is ignored.
                    If pila.Count > 0 Then est = pila.Pop
                    i += 1
                ' Raw line breaks in RTF are not document text.
                Case ControlChars.Cr, ControlChars.Lf
                    i += 1
                Case "\"c
                    i += 1
                    If i >= n Then Exit Do
                    Dim s As Char = Texto(i)
                    If Char.IsLetter(s) Then
                        ' Palabra de control con su parámetro opcional
                        Dim ini As Integer = i
                        Do While i < n AndAlso Char.IsLetter(Texto(i))
                            i += 1
                        Loop
                        Dim palabra As String = Texto.Substring(ini, i - ini)
                        Dim tieneParam As Boolean = False
                        Dim param As Integer = 0
                        ini = i
                        If i < n AndAlso (Texto(i) = "-"c Or Char.IsDigit(Texto(i))) Then
                            i += 1
                            Do While i < n AndAlso Char.IsDigit(Texto(i))
                                i += 1
                            Loop
                            tieneParam = Integer.TryParse(Texto.Substring(ini, i - ini), param)
                        End If
                        ' El espacio que sigue a la palabra de control forma parte de ella
                        If i < n AndAlso Texto(i) = " "c Then i += 1

                        ' Inside the colour table only red, green and blue are kept. Every other
                        ' word is skipped here.
                        If est.TablaColores Then
                            Select Case palabra
                                Case "red" : colorActual(0) = param
                                Case "green" : colorActual(1) = param
                                Case "blue" : colorActual(2) = param
                            End Select
                            Continue Do
                        End If

                        Select Case palabra
                            Case "colortbl"
                                ' Omitir stops stray text in the table, while the ";" branch still
                                ' collects colours because it checks TablaColores first.
                                est.TablaColores = True
                                est.Omitir = True
                            Case "ansicpg"
                                Try
                                    ' An unknown code page keeps the previous encoding.
                                    codificacion = Encoding.GetEncoding(param)
                                Catch ex As Exception
                                End Try
                            Case "par"
                                ' An empty \par still writes an empty <p>, so blank lines are
                                ' kept.
                                If Not est.Omitir Then CerrarParrafo("")
                            Case "page"
                                If Not est.Omitir Then
                                    If parrafo.Length > 0 Then CerrarParrafo("")
                                    cuerpo.Append("<p style=""page-break-before:always""></p>" & vbCrLf)
                                End If
                            ' <br> is appended directly, bypassing Escribir, so it does not change
                            ' spans or saltar.
                            Case "line" : If Not est.Omitir Then parrafo.Append("<br>")
                            Case "tab" : Escribir(vbTab)
                            ' \pard resets only the alignment here. Character formatting is kept.
                            Case "pard" : est.Alineacion = "left"
                            Case "ql" : est.Alineacion = "left"
                            Case "qc" : est.Alineacion = "center"
                            Case "qr" : est.Alineacion = "right"
                            Case "qj" : est.Alineacion = "justify"
                            Case "plain"
                                est.Negrita = False
                                est.Cursiva = False
                                est.Subrayado = False
                                est.TamaMedioPunto = 0
                                est.Color = 0
                            ' \b and \b1 turn bold on, and \b0 turns it off.
                            Case "b" : est.Negrita = (Not tieneParam Or param <> 0)
                            Case "i" : est.Cursiva = (Not tieneParam Or param <> 0)
                            Case "ul" : est.Subrayado = (Not tieneParam Or param <> 0)
                            Case "ulnone" : est.Subrayado = False
                            Case "fs" : est.TamaMedioPunto = param
                            Case "cf" : est.Color = param
                            Case "uc" : est.Uc = param
                            Case "u"
                                ' The parameter is a signed 16-bit value: -4064 + 65536 = 61472.
                                If param < 0 Then param += 65536
                                Escribir(ChrW(param))
                                ' saltar is set after writing, so only the fallback characters
                                ' that follow are skipped.
                                saltar = est.Uc
                            Case "emdash" : Escribir(ChrW(8212))
                            Case "endash" : Escribir(ChrW(8211))
                            Case "lquote" : Escribir(ChrW(8216))
                            Case "rquote" : Escribir(ChrW(8217))
                            Case "ldblquote" : Escribir(ChrW(8220))
                            Case "rdblquote" : Escribir(ChrW(8221))
                            Case "bullet" : Escribir(ChrW(8226))
                            Case Else
                                ' Unknown words are ignored. Names on the list hide the rest of
                                ' their group.
                                If Array.IndexOf(DestinosOmitidos, palabra) >= 0 Then est.Omitir = True
                        End Select
                    Else
                        ' Símbolo de control
                        i += 1
                        Select Case s
                            Case "'"c
                                ' Two hex digits make one byte in the current code page. If the
                                ' hex is invalid, the two characters are still consumed but
                                ' nothing is written.
                                If i + 1 < n Then
                                    Dim b As Byte
                                    If Byte.TryParse(Texto.Substring(i, 2), Globalization.NumberStyles.HexNumber, Nothing, b) Then
                                        Escribir(codificacion.GetString(New Byte() {b}))
                                    End If
                                    i += 2
                                End If
                            ' \* marks an optional destination, and its whole group is skipped.
                            Case "*"c : est.Omitir = True
                            Case "~"c : Escribir(ChrW(160))
                            Case "_"c : Escribir("-")
                            Case "\"c, "{"c, "}"c : Escribir(s)
                            ' A backslash followed by a line break acts as \par.
                            Case ControlChars.Cr, ControlChars.Lf : If Not est.Omitir Then CerrarParrafo("")
                        End Select
                    End If
                Case ";"c
                    If est.TablaColores Then
                        ' Fin de un color de la tabla; el primero vacío es el color automático
                        If colorActual(0) < 0 Then
                            colores.Add("")
                        Else
                            ' Components not given count as 0.
                            colores.Add(String.Format("#{0:X2}{1:X2}{2:X2}", Math.Max(colorActual(0), 0), Math.Max(colorActual(1), 0), Math.Max(colorActual(2), 0)))
                        End If
                        colorActual = New Integer() {-1, -1, -1}
                    Else
                        Escribir(c)
                    End If
                    i += 1
                Case Else
                    Escribir(c)
                    i += 1
            End Select
        Loop
        ' Text after the last \par is still written.
        If parrafo.Length > 0 Then CerrarParrafo("")

        Dim doc As New StringBuilder
        doc.Append("<!DOCTYPE html>" & vbCrLf)
        doc.Append("<html>" & vbCrLf & "<head>" & vbCrLf & "<meta charset=""utf-8"">" & vbCrLf)
        ' pre-wrap keeps runs of spaces and tabs, and zero margin stops gaps opening between
        ' lines.
        doc.Append("<style>p { margin:0; white-space:pre-wrap; }</style>" & vbCrLf)
        doc.Append("</head>" & vbCrLf)
        ' A monospaced font keeps the columns aligned.
        doc.Append("<body style=""font-family:'Courier New',monospace"">" & vbCrLf)
        doc.Append(cuerpo.ToString)
        doc.Append("</body>" & vbCrLf & "</html>")
        Return doc.ToString
    End Function

#End Region

End Class
