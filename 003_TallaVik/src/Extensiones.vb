Imports System.Text.RegularExpressions
Imports System.Web.Security

''' <summary>
''' Gathers extension helpers for strings, arrays, DataRow/DataTable, hashing, type conversion and a
''' small arithmetic-expression evaluator. Most helpers stand alone, but the text conversions
''' (A_Integer, A_Long, A_Decimal, A_Double and their _O object variants) fall back on STR_Evalua
''' when text is not directly numeric, and STR_Evalua and the private Opera call each other
''' recursively, passing an error message back through a ByRef string. AjustaLongitud pads or trims
''' through STR_PonEspacios, XML_ElminarComentarios and STR_ReemplazaCodigosAscii locate their
''' markers with STR_TextoEntreTexto, and STR_Redondeo and SQL_Numero parse through A_Double. The
''' only module-level state is the cached decimal separator behind SYS_SeparadorDecimal; SQL_Texto
''' and SQL_Numero read the current culture on every call instead.
''' </summary>
Public Module Extensiones
#Region "STRING"

    ''' <summary>
    ''' Makes a non-blank text end with the given suffix, appending it only when absent: "C:\temp"
    ''' with "\" gives "C:\temp\", while "C:\temp\" comes back unchanged. Blank or Nothing text
    ''' yields an empty string, and a blank suffix leaves the text untouched.
    ''' </summary>
    <Extension()>
    Public Function TerminarEn(texto As String, terminacionForzadaSiElTextoNoEsNulo As String) As String
        If String.IsNullOrWhiteSpace(texto) Then Return ""
        If String.IsNullOrWhiteSpace(terminacionForzadaSiElTextoNoEsNulo) Then Return texto


        Dim t As Integer = terminacionForzadaSiElTextoNoEsNulo.Length
        ' The length check keeps Substring from throwing on a text shorter than the suffix; such a
        ' text always gets the suffix appended. The comparison is case-sensitive.
        If texto.Length >= t AndAlso texto.Substring(texto.Length - t) = terminacionForzadaSiElTextoNoEsNulo Then Return texto

        Return texto & terminacionForzadaSiElTextoNoEsNulo

    End Function


    'Añade comillas al final y al principio y duplica las internas
    'Si texto es NULL o vacío, devuelve NULL
    <Extension()>
    Public Function SQL_EntreComillas(texto As String, Optional comillaTexto As String = "'") As String
        ' Returns the bare word NULL, without quotes, for Nothing, an empty string or any casing
        ' of "null", so the result can go straight into an SQL statement. Otherwise the text is
        ' wrapped in the quote and inner quotes are doubled: O'Brien becomes 'O''Brien'.
        If texto Is Nothing Then Return "NULL"
        Dim maysTexto As String = texto.ToUpper
        If maysTexto = "" OrElse maysTexto = "NULL" Then Return "NULL"


        ' With an empty quote string the text is returned unquoted and unescaped.
        If comillaTexto = "" Then Return texto
        Dim iIniCadena As Integer = InStr(texto, comillaTexto)
        If iIniCadena > 0 Then
            Dim codAux As String = "@@StrComilla@@"
            ' CChar keeps only the first character of comillaTexto, so only that character is
            ' searched for; each occurrence is swapped for the marker, and then each marker for
            ' the doubled quote string.
            texto = texto.Replace(CChar(comillaTexto), codAux)

            texto = texto.Replace(codAux, comillaTexto & comillaTexto)
        End If


        Return comillaTexto & texto & comillaTexto
    End Function

    'Replace Case Insensitive
    <Extension()>
    Public Function Replace_CI(ByVal texto As String, ByVal inicial As String, ByVal final As String) As String

        ' The search runs on uppercase copies of the text and the pattern, with 1-based positions
        ' from InStr, but the splice is applied to the original text, so the untouched parts keep
        ' their casing. A blank search text returns the input unchanged.
        If Not String.IsNullOrWhiteSpace(inicial) Then
            Dim lInicial As Integer = inicial.Length
            Dim desde As Integer = 1

            Do While True
                Dim iInicioInicial As Integer = InStr(desde, texto.ToUpper, inicial.ToUpper)
                If iInicioInicial = 0 Then Exit Do

                ' Resuming after the inserted replacement keeps a replacement that contains the
                ' search text from being matched again. Example: "Hola HOLA" with "hola" to "x":
                ' the first hit at 1 gives "x HOLA" and desde 2, the next hit at 3 gives "x x" and
                ' desde 4, and no further hit follows.
                texto = texto.Substring(0, iInicioInicial - 1) & final & texto.Substring(iInicioInicial - 1 + lInicial)
                desde = iInicioInicial + Len(final)
            Loop
        End If

        Return texto
    End Function


#End Region

#Region "DataTable"
#Region "DataRow"

    'Devuelve el VALOR de una CELDA

    <Extension()>
    Public Function Valor(Of T)(ByVal DR As DataRow, ByVal indice As Integer) As T
        ' Field(Of T) gives typed access and maps DBNull to Nothing for reference and nullable
        ' types. When it cannot cast the stored value to T, for instance a Long cell read as
        ' Integer, the catch falls back to a CType conversion of the raw cell. A Nothing row
        ' returns the default of T.
        Try
            If DR Is Nothing Then Return Nothing
            Return DR.Field(Of T)(indice)
        Catch ex As Exception
            If DR(indice) Is Nothing Then Return Nothing
            Return CType(DR(indice), T)
        End Try
    End Function

    <Extension()>
    Public Function Valor(Of T)(ByVal DR As DataRow, campo As String) As T
        ' Same two-stage read as the index overload, addressing the column by name.
        Try
            If DR Is Nothing Then Return Nothing
            Return DR.Field(Of T)(campo)
        Catch ex As Exception
            If DR(campo) Is Nothing Then Return Nothing
            Return CType(DR(campo), T)
        End Try
    End Function

#End Region

    'Elimina etiquetas Html
    <Extension()>
    Public Function QuitarEtiquetasHtml(ByVal textoHtml As String) As String
        ' Removes every run from "<" to the next ">" and keeps the text between tags: "<b>Hola</b>
        ' mundo" becomes "Hola mundo". A new Regex is built on each call.
        Dim patron As String = "\<[^\>]*\>"
        Dim re As Regex = New Regex(patron)
        Return re.Replace(textoHtml, String.Empty)
    End Function

#End Region

#Region "Expresiones Regulares"

    'Extrae el texto resultado de una expresión regular
    <Extension()>
    Public Function RegEx_Extraer(texto As String, regEx As String, Optional ByVal op As RegexOptions = RegexOptions.IgnoreCase) As String
        ' A blank pattern returns the input unchanged. When the pattern has capturing groups, the
        ' first group's text is returned, otherwise the whole match, both trimmed: "Total: 42"
        ' with "Total:\s*(\d+)" gives "42". A failed match has an empty Value, so the result is
        ' then empty.
        If String.IsNullOrWhiteSpace(regEx) Then Return texto

        Dim m = System.Text.RegularExpressions.Regex.Match(texto, regEx, op)
        If m Is Nothing Then Return ""

        If m.Groups.Count > 1 Then
            Return m.Groups(1).Value.Trim
        End If

        Return m.Value.Trim
    End Function

    'Devuelve TRUE en caso de que la expresión regular de match
    <Extension()>
    Public Function RegEx_IsMatch(ByVal texto As String, regEx As String, Optional ByVal op As RegexOptions = RegexOptions.IgnoreCase) As Boolean

        ' Unlike RegEx_Extraer, a blank pattern yields False here. Matching ignores case unless
        ' other options are passed.
        If String.IsNullOrWhiteSpace(regEx) Then Return False
        Dim rge As New Regex(regEx, op)

        Return rge.IsMatch(texto)

    End Function
#End Region

#Region "STR NORMALIZAR"
    <Extension()>
    Public Function STR_NormalizaNombreArchivo(ByVal archivo As String) As String
        ' Builds a pattern from the platform's invalid file-name characters with two alternatives:
        ' dots at the very end of the name (with any invalid characters just before them), or any
        ' run of invalid characters. Each match becomes one underscore, so "a:b?.txt" gives
        ' "a_b_.txt" and "informe..." gives "informe_".
        Dim expression As String = String.Format("([{0}]*\.+$)|([{0}]+)", System.Text.RegularExpressions.Regex.Escape(New String(System.IO.Path.GetInvalidFileNameChars())))
        Return System.Text.RegularExpressions.Regex.Replace(archivo, expression, "_")
    End Function

    <Extension()>
    Public Function STR_NormalizaNombreCarpeta(ByVal carpeta As String) As String

        ' Same replacement using the invalid path characters, a smaller set that lacks the
        ' directory separators and the colon, so those survive in folder paths.
        Dim expression As String = String.Format("([{0}]*\.+$)|([{0}]+)", System.Text.RegularExpressions.Regex.Escape(New String(System.IO.Path.GetInvalidPathChars())))
        Return System.Text.RegularExpressions.Regex.Replace(carpeta, expression, "_")

    End Function
#End Region

#Region "COPIAR ARRAY"
    'Añade los elementos de incremento al final de origen

    '**********************************
    'Object
    <Extension()>
    Public Function STR_IncrementarArray(ByVal origen() As Object, ByVal incremento() As Object) As Object()

        ' Appends incremento to origen and returns the combined array. Callers must use the return
        ' value, since ReDim Preserve allocates a new array and the caller's variable is passed
        ' ByVal. Nothing or an empty incremento returns origen itself, which can be Nothing.
        ' Example: {1, 2} plus {3} gives {1, 2, 3}.
        If incremento Is Nothing Then Return origen
        If incremento.Length = 0 Then Return origen
        If origen Is Nothing Then origen = New Object() {}

        ' GetUpperBound(0) + 1 is the element count of a zero-based array; an empty array gives 0.
        Dim lEncabezado As Integer = origen.GetUpperBound(0) + 1
        Dim lIncremento As Integer = incremento.GetUpperBound(0) + 1

        ReDim Preserve origen(lEncabezado + lIncremento - 1)

        For n As Integer = 0 To lIncremento - 1
            origen(lEncabezado + n) = incremento(n)
        Next

        Return origen

    End Function

    'STRING
    <Extension()>
    Public Function STR_IncrementarArray(origen() As String, ByVal incremento() As String) As String()

        ' When origen is Nothing, the result is a fresh array holding the incremento elements, not
        ' the incremento instance itself.
        If incremento Is Nothing Then Return origen
        If incremento.Length = 0 Then Return origen
        If origen Is Nothing Then origen = New String() {}

        Dim lEncabezado As Integer = origen.GetUpperBound(0) + 1
        Dim lIncremento As Integer = incremento.GetUpperBound(0) + 1

        ReDim Preserve origen(lEncabezado + lIncremento - 1)

        For n As Integer = 0 To lIncremento - 1
            origen(lEncabezado + n) = incremento(n)
        Next

        Return origen

    End Function
    'Integer
    <Extension()>
    Public Function STR_IncrementarArray(origen() As Integer, incremento() As Integer) As Integer()

        ' Value-type elements are copied, so later changes to incremento do not reach the result.
        If incremento Is Nothing Then Return origen
        If incremento.Length = 0 Then Return origen
        If origen Is Nothing Then origen = New Integer() {}

        Dim lEncabezado As Integer = origen.GetUpperBound(0) + 1
        Dim lIncremento As Integer = incremento.GetUpperBound(0) + 1

        ReDim Preserve origen(lEncabezado + lIncremento - 1)

        For n As Integer = 0 To lIncremento - 1
            origen(lEncabezado + n) = incremento(n)
        Next

        Return origen

    End Function
    'Double
    <Extension()>
    Public Function STR_IncrementarArray(origen() As Double, incremento() As Double) As Double()

        If incremento Is Nothing Then Return origen
        If incremento.Length = 0 Then Return origen
        If origen Is Nothing Then origen = New Double() {}

        Dim lEncabezado As Integer = origen.GetUpperBound(0) + 1
        Dim lIncremento As Integer = incremento.GetUpperBound(0) + 1

        ReDim Preserve origen(lEncabezado + lIncremento - 1)

        For n As Integer = 0 To lIncremento - 1
            origen(lEncabezado + n) = incremento(n)
        Next

        Return origen

    End Function
    'Control
    <Extension()>
    Public Function STR_IncrementarArray(origen() As System.Windows.Forms.Control, incremento() As System.Windows.Forms.Control) As System.Windows.Forms.Control()

        ' Only references are copied; the controls themselves are shared between incremento and
        ' the result.
        If incremento Is Nothing Then Return origen
        If incremento.Length = 0 Then Return origen
        If origen Is Nothing Then origen = New System.Windows.Forms.Control() {}

        Dim lEncabezado As Integer = origen.GetUpperBound(0) + 1
        Dim lIncremento As Integer = incremento.GetUpperBound(0) + 1

        ReDim Preserve origen(lEncabezado + lIncremento - 1)

        For n As Integer = 0 To lIncremento - 1
            origen(lEncabezado + n) = incremento(n)
        Next

        Return origen

    End Function
    'Borra un valor en un array
    <Extension()>
    Function Array_RemoveAt(Of T)(arr As T(), index As Integer) As T()
        ' Returns a new array one element shorter, without the element at index, and leaves the
        ' input unmodified. Example: {a, b, c, d} with index 1 gives uBound 3 and an outArr of
        ' three slots; the first copy moves a and the second moves c and d, giving {a, c, d}. A
        ' one-element array yields an empty array.
        Dim uBound As Integer = arr.GetUpperBound(0)
        Dim lBound As Integer = arr.GetLowerBound(0)
        Dim arrLen As Integer = uBound - lBound

        ' Indexes outside the bounds throw before any copying.
        If index < lBound OrElse index > uBound Then
            Throw New ArgumentOutOfRangeException(String.Format("El índice debe estar entre {0} y {1}.", lBound, uBound))
        End If

        Dim outArr(arrLen - 1) As T
        ' Copiar la primera parte del array original
        Array.Copy(arr, 0, outArr, 0, index)
        ' Borramos el elemento y copiamos la segunda parte del
        ' array original
        Array.Copy(arr, index + 1, outArr, index, uBound - index)
        Return outArr
    End Function

#End Region

#Region "PARAMETROS"
    <Extension()>
    Public Function STR_ValorParametro(ByVal textoLineasParametros As String,
                                     ByVal parametro As String,
                                     Optional ByVal separadorParametroValor As String = "=",
                                     Optional ByVal separadorLineas As String = vbNewLine) As String
        ' Finds a parameter's value in a text of "name=value" lines. Blank text, a blank parameter
        ' or separator, or an empty line separator gives an empty string.
        If String.IsNullOrWhiteSpace(textoLineasParametros) OrElse
        String.IsNullOrWhiteSpace(parametro) OrElse String.IsNullOrWhiteSpace(separadorParametroValor) OrElse
        separadorLineas = "" Then

            Return ""
        End If

        ' String.Split with a single Char is used below, so CR LF or any multi-character separator
        ' is first turned into LF. Example: "Ruta=C:\x" & vbNewLine & "Modo=1" with parametro
        ' "modo" returns "1".
        If separadorLineas = vbNewLine Then
            textoLineasParametros = textoLineasParametros.Replace(vbNewLine, vbLf)
            separadorLineas = vbLf
        Else
            If separadorLineas.Length > 1 Then
                textoLineasParametros = textoLineasParametros.Replace(separadorLineas, vbLf)
                separadorLineas = vbLf
            End If
        End If

        Dim arrLineas() As String = textoLineasParametros.Split(CChar(separadorLineas))
        Dim t As Integer = parametro.Length + separadorParametroValor.Length

        For Each linea In arrLineas
            If Not String.IsNullOrWhiteSpace(linea) Then
                ' Only the first occurrence of the separator divides name from value, so "a=b=c"
                ' asked for a yields "b=c".
                Dim iFinParam As Integer = InStr(linea, separadorParametroValor)
                If iFinParam > 0 Then
                    Dim cadParam As String = linea.Substring(0, iFinParam - 1)
                    ' The name comparison trims and ignores case; the value is returned untrimmed,
                    ' and the first matching line wins.
                    If parametro.Trim.ToUpper = cadParam.Trim.ToUpper Then
                        'Devolvemos el texto que hay hasta el final de línea
                        Return linea.Substring(iFinParam + separadorParametroValor.Length - 1)
                    End If
                End If
            End If
        Next

        Return ""
    End Function
    ''' <summary>Devuelve el valor que corresponde al parámetro que se ha pasado. Esta función se utiliza
    ''' cuando se tienen los parámetros en formato [parámetro][=][valor] separados por retorno de carro [vbNewLine]
    ''' El separador del parámetro puede ser passado con un separadorParametro</summary>
    Public Function STR_ValorParametroTag(ByVal tag As Object,
                                     ByVal parametro As String,
                                     Optional ByVal separadorParametroValor As String = "=",
                                     Optional ByVal separadorLineas As String = vbNewLine) As String

        ' Accepts any object, such as a control's Tag, and parses its ToString text; Nothing gives
        ' an empty string. It is not an extension, so it is called as a plain module function.
        If tag Is Nothing Then Return ""
        Return STR_ValorParametro(tag.ToString, parametro, separadorParametroValor, separadorLineas)

    End Function

#End Region

#Region "HASH"
    'Encripta una contraseña usando SHA1
    <Extension()>
    Public Function STR_Hash_Sha1(ByVal texto As String) As String
        ' Delegates to FormsAuthentication, which returns the SHA-1 digest of the text as a
        ' hexadecimal string.
        Return FormsAuthentication.HashPasswordForStoringInConfigFile(texto, "sha1")
    End Function

    'Devuelve un código de longitud n partiendo de un texto
    'El código deve ser SIEMRE el mismo para un texto y una clave determinada
    <Extension()>
    Public Function STR_Hash(ByVal texto As String, ByVal clave As String, Optional ByVal longitud As Integer = 20) As String
        ' Builds a fixed-length string of digits from a text and a key; the same text, key and
        ' length always produce the same code.
        Dim r As String, _
            t As String

        Try
            r = ""
            ' UnicodeEncoding is UTF-16 little-endian, so every character contributes two bytes to
            ' both the hashed text and the key.
            Dim E = New System.Text.UnicodeEncoding()
            Dim Bytes = E.GetBytes(texto)
            Dim Sha1 = New System.Security.Cryptography.SHA1Managed()
            Dim Rb As Byte()
            Rb = Sha1.ComputeHash(Bytes)


            Dim arrClave() As Byte = Nothing, _
                mc As Integer
            ' mc is the upper bound of the key bytes, and key bytes are appended only while pos <=
            ' mc - 1, so mixing covers positions 0 to mc - 1. Example: key "A" encodes to two
            ' bytes, mc is 1, and only the first key byte is written, after the first hash byte.
            If clave = "" Then
                mc = 0
            Else
                arrClave = E.GetBytes(clave)
                mc = arrClave.GetUpperBound(0)
            End If
            Dim pos As Integer
            ' Each hash byte is written as its decimal number of 1 to 3 digits, so the raw string
            ' has no fixed length before the adjustment below. Example: hash bytes 12 and 200 with
            ' key bytes 7 and 0 (mc 1) begin the string "127200".
            For Each Bt As Byte In Rb
                r &= Bt.ToString
                If pos <= mc - 1 Then
                    r &= arrClave(pos).ToString
                End If
                pos += 1
            Next
            ' A longitud above zero truncates the string, or pads it with "0" on the right, to
            ' exactly that length; zero or less keeps the whole string.
            If longitud > 0 Then
                If r.Length > longitud Then
                    r = r.Substring(0, longitud)
                Else
                    While r.Length < longitud
                        r &= "0"
                    End While
                End If

            End If
            t = r
        Catch ex As Exception
            ' On any failure the result is longitud zeros.
            t = StrDup(longitud, "0")

        End Try

        Return t

    End Function
#End Region

#Region "SQL"
    ''' <summary>Dado un texo que R-> Recortamos el lactura a longitud
    ''' Si elUltimoEsUnEspacio grantizamos que siempre que se pase una longitud se mete un ESPACIO al final para que no se pegue a otro campo.
    ''' </summary>
    <Extension()>
    Function AjustaLongitud(ByVal texto As String, longitud As Integer, Optional ByVal elUltimoEsUnEspacio As Boolean = False) As String
        ' Returns texto padded with trailing spaces or cut to exactly longitud characters. With
        ' elUltimoEsUnEspacio and a positive length, the text is fitted into longitud - 1
        ' characters and a space is appended: with 4, "ABCDEF" gives "ABC " and "AB" gives "AB  ".
        If elUltimoEsUnEspacio And longitud > 0 Then
            Return STR_PonEspacios(texto, longitud - 1, False, True) & " "
        Else
            Return STR_PonEspacios(texto, longitud, False, True)
        End If

    End Function

#End Region

#Region "NUMERO"

    <Extension()>
    Public Function STR_PonEspacios(ByVal texto As String, Optional longitud As Integer = 0, Optional ByVal alineacionDerecha As Boolean = False, Optional recortarSiEsMasLargo As Boolean = False) As String
        ' Len returns 0 for Nothing, so Nothing is padded as an empty text. Shorter texts get
        ' spaces on the left when right-aligned ("7" to 3 gives "  7") or on the right otherwise.
        Dim lon As Integer = Len(texto)
        Select Case lon
            Case Is <= longitud
                If alineacionDerecha Then
                    Return Space(longitud - lon) & texto
                Else
                    Return texto & Space(longitud - lon)
                End If

            ' Longer texts come back whole unless recortarSiEsMasLargo is set; then right
            ' alignment keeps the last longitud characters ("12345" to 3 gives "345") and left
            ' alignment keeps the first ones. With the default longitud of 0, any non-empty text
            ' takes this branch.
            Case Else
                'La longitud es mayor e la solicitada
                If recortarSiEsMasLargo Then
                    If alineacionDerecha Then
                        Return texto.Substring((lon - longitud))
                    Else
                        Return texto.Substring(0, longitud)
                    End If

                Else
                    Return texto

                End If

        End Select
    End Function
    'Incrementa un código alfanumérico
    'Ejemplo:
    'codigo Incrementado
    '---------------------------------
    'CLT-000001  ->   CLT-000002
    'CLT-0BAJA-1 ->   CLT-0BAJA-2
    'AB-00009    ->   AB-00010
    'AA-333      ->   AA-334
    'AAA01       ->   AAA02
    'Creado 14 Feb 2011
    <Extension()>
    Public Function STR_IncrementaCodigo(ByVal codigo As String) As String
        ' Counts the trailing characters that form a number by testing longer and longer suffixes
        ' with IsNumeric. Suffixes containing '.', ',' or '-' are rejected, because IsNumeric
        ' would accept those as decimal marks or signs.
        If codigo = "" Then Return ""
        Dim iNumerico As Integer


        For n As Integer = 1 To codigo.Length
            Dim letra As String = codigo.Substring(codigo.Length - n)
            If IsNumeric(letra) AndAlso
                InStr(letra, ".") = 0 AndAlso
                InStr(letra, ",") = 0 AndAlso
                InStr(letra, "-") = 0 Then

                iNumerico += 1
            Else
                Exit For
            End If
        Next

        ' Keeps the prefix, increments the numeric tail and formats it with as many zeros as the
        ' tail had digits, preserving leading zeros: "AB-00009" has a five-digit tail, and 9 + 1
        ' formatted "00000" gives "AB-00010". A number that outgrows its width widens, so "A99"
        ' gives "A100".
        If iNumerico > 0 Then
            Dim iIniNumerico As Integer = codigo.Length - iNumerico
            Dim primera As String = codigo.Substring(0, iIniNumerico)
            Dim segunda As String = codigo.Substring(iIniNumerico)

            segunda = Format(CLng(segunda) + 1, StrDup(segunda.Length, "0"))
            Return primera & segunda
        Else
            ' A code with no trailing digits yields an empty string, the same as an empty input.
            Return ""
        End If


    End Function
    'Devuelve true si el número pasado es PAR
    <Extension()>
    Public Function STR_EsPar(ByVal numero As Integer) As Boolean
        ' Compares numero / 2, a Double, with its rounded Integer; odd numbers leave a .5 that
        ' CInt cannot reproduce. Example: 7 / 2 = 3.5 and CInt gives 4, so the result is False; 8
        ' / 2 = 4 matches 4, so it is True.
        If CInt(numero / 2) = numero / 2 Then Return True
        Return False
    End Function
#End Region


#Region "CheckSum"
    <Extension()>
    Function STR_XOR_CheckSum(ByVal cadena As String) As String
        ' XORs the character codes of the whole string into a single-character checksum: "AB"
        ' gives Chr(65 Xor 66), which is Chr(3). An empty string gives an empty result, and a
        ' one-character string returns that character.
        Dim sum As String = "", _
            sumAnt As String = ""
        For n As Integer = 0 To cadena.Length - 1
            Dim letra As String = cadena.Substring(n, 1)
            If n <> 0 Then
                sum = Chr(Asc(sumAnt) Xor Asc(letra))
                sumAnt = sum
            Else
                sumAnt = letra
                sum = letra
            End If

        Next

        Return sum
    End Function
#End Region
#Region "cambio de dataType"
    ''' <summary>Convierte un string en Booleano. Ponemos MAS impotancia al resultado que se produce al convertir un texto en Número.
    ''' Si un TEXTO su valor numérico es mayor que 0 -> TRUE. 
    ''' Si un TEXTO su valor numérico es 0 o menor -> FALSE</summary>
    <Extension()>
    Function A_Boolean(ByVal valor As String) As Boolean
        ' Nothing returns the default Boolean, False. A numeric text goes through VB conversion,
        ' so any nonzero value, negatives included, is True and zero is False. Otherwise only the
        ' listed Spanish and English words, in any case, count as True.
        If valor Is Nothing Then Return Nothing
        If IsNumeric(valor) Then Return CType(valor, Boolean)

        Select Case valor.ToUpper
            Case "TRUE", "T", "VERDADERO", "V", "SI", "S", "YES", "Y"
                Return True
            Case Else
                Return False
        End Select


    End Function

    ''' <summary>Concatena un array de textos usando el separador que se ha pasado</summary>
    <Extension()>
    Public Function A_Texto(ByRef a() As String, Optional separador As String = ",", Optional omitirVacios As Boolean = False) As String
        ' Joins the array with separador, dropping blank entries when omitirVacios is set. The
        ' separator is added only once sal is non-empty, so leading empty entries contribute
        ' nothing even when kept: {"", "a", "b"} gives "a,b".
        If a Is Nothing Then Return ""

        Dim sal As String = ""
        For n = 0 To a.GetUpperBound(0)
            If omitirVacios AndAlso String.IsNullOrWhiteSpace(a(n)) Then Continue For

            If sal <> "" Then sal += separador
            sal += a(n)
        Next

        Return sal

    End Function

    ''' <summary>Convierte un objeto en TEXTO. Si el Objeto es un NUMERO, puede fijarse el FORMATO</summary>
    Public Function A_Texto_O(ByVal valor As Object, Optional formato As String = "") As String
        ' Nothing gives an empty string. A format goes through VB's Format, so "0.00" on 3.14159
        ' gives "3.14" with the current culture's decimal mark.
        If valor Is Nothing Then Return ""

        If formato = "" Then Return valor.ToString
        Return Format(valor, formato)
    End Function

    ''' <summary>Convierte un objeto en Booleano. Ponemos MAS impotancia al resultado que se produce al convertir un texto en Número.</summary>
    Public Function A_Boolean_O(ByVal valor As Object) As Boolean
        ' Numeric values, whether boxed numbers or numeric strings, go through CBool, where
        ' nonzero is True; anything else is judged by A_Boolean on its text.
        If valor Is Nothing Then Return False
        If IsNumeric(valor) Then Return CBool(valor)

        Return A_Boolean(valor.ToString)

    End Function

    ''' <summary>Convierte un objeto en entero</summary>
    Public Function A_Integer_O(valor As Object) As Integer
        ' Nothing returns 0. CType rounds a fraction to the nearest even integer at .5, so 2.5
        ' gives 2. Non-numeric text falls to A_Integer, which evaluates expressions and throws
        ' when they fail.
        If valor Is Nothing Then Return Nothing
        If IsNumeric(valor) Then Return CType(valor, Integer)
        Return A_Integer(valor.ToString)
    End Function

    ''' <summary>Convierte un objeto en Long</summary>
    Public Function A_Long_O(valor As Object) As Long
        If valor Is Nothing Then Return Nothing
        If IsNumeric(valor) Then Return CType(valor, Long)
        Return A_Long(valor.ToString)
    End Function

    ''' <summary>Convierte un objeto en Decimal</summary>
    Public Function A_Decimal_O(valor As Object) As Decimal
        If valor Is Nothing Then Return Nothing
        If IsNumeric(valor) Then Return CType(valor, Decimal)
        Return A_Decimal(valor.ToString)
    End Function

    ''' <summary>Convierte un objeto en Double</summary>
    Public Function A_Double_O(valor As Object) As Double
        ' Nothing gives 0; non-numeric text goes to A_Double and its expression evaluation.
        If valor Is Nothing Then Return 0
        If IsNumeric(valor) Then Return CType(valor, Double)
        Return A_Double(valor.ToString)
    End Function

    ''' <summary>Convierte un un textoen fecha</summary>
    <Extension()>
    Public Function A_Fecha(valor As String) As Date
        ' Blank or non-date text returns Date.MinValue, the default Date. IsDate and the
        ' conversion follow the current culture's date formats.
        If String.IsNullOrWhiteSpace(valor) Then Return Nothing
        If IsDate(valor) Then Return CType(valor, Date)
        Return Nothing
    End Function
    ''' <summary>Convierte un objeto en fecha</summary>
    Public Function A_Fecha_O(valor As Object) As Date
        If valor Is Nothing Then Return Nothing
        If IsDate(valor) Then Return CType(valor, Date)
        Return Nothing
    End Function
    ''' <summary>Convierte un stringen Integer. Si el string no es un Integer. Intenta evaluarlo
    ''' Si el String no es un Integer  ni evaluar devuelve GENERA EXCEPCIÓN 
    ''' Si se ha pasado omitirExcepciones = TRUE -> NO GENERA EXCEPCIONES Y DEVOLVER Integer.MaxValue</summary>
    <Extension()>
    Public Function A_Integer(valor As String, Optional omitirExcepciones As Boolean = False) As Integer
        ' Blank text gives 0. Numeric text is converted directly; anything else goes through
        ' STR_Evalua, and its error message is raised as an exception. Example: "10/4" evaluates
        ' to 2.5, and CInt rounds it to 2.
        Try
            If String.IsNullOrWhiteSpace(valor) Then Return Nothing
            If IsNumeric(valor) Then Return CType(valor, Integer)

            Dim respError As String = ""
            Dim res As Double = STR_Evalua(valor, respError)
            If respError <> "" Then Throw New Exception(respError)
            Return CInt(res)
        Catch ex As Exception
            ' With omitirExcepciones the failure comes back as Integer.MaxValue instead, so
            ' callers must treat that value as the failure marker.
            If omitirExcepciones Then Return Integer.MaxValue
            Throw ex
        End Try
    End Function
    ''' <summary>Convierte un string en Long. Si el string no es un Long. Intenta evaluarlo
    ''' Si el String no es un Long  ni evaluar devuelve GENERA EXCEPCIÓN 
    ''' Si se ha pasado omitirExcepciones = TRUE -> NO GENERA EXCEPCIONES Y DEVOLVER Long.MaxValue</summary>
    <Extension()>
    Public Function A_Long(valor As String, Optional omitirExcepciones As Boolean = False) As Long
        Try
            If String.IsNullOrWhiteSpace(valor) Then Return Nothing
            If IsNumeric(valor) Then Return CType(valor, Long)

            Dim respError As String = ""
            Dim res As Double = STR_Evalua(valor, respError)
            If respError <> "" Then Throw New Exception(respError)
            Return CLng(res)
        Catch ex As Exception
            ' Long.MaxValue serves as the failure marker when exceptions are suppressed.
            If omitirExcepciones Then Return Long.MaxValue
            Throw ex
        End Try
    End Function

    ''' <summary>Convierte un string en Decimal. Si el string no es un Decimal. Intenta evaluarlo
    ''' Si el String no es un Decimal  ni evaluar devuelve GENERA EXCEPCIÓN 
    ''' Si se ha pasado omitirExcepciones = TRUE -> NO GENERA EXCEPCIONES Y DEVOLVER Decimal.MaxValue</summary>
    <Extension()>
    Public Function A_Decimal(valor As String, Optional omitirExcepciones As Boolean = False) As Decimal
        Try
            If String.IsNullOrWhiteSpace(valor) Then Return Nothing
            If IsNumeric(valor) Then Return CType(valor, Decimal)

            Dim respError As String = ""
            Dim res As Double = STR_Evalua(valor, respError)
            If respError <> "" Then Throw New Exception(respError)
            ' The evaluator works in Double, so an evaluated expression carries Double precision
            ' before CDec.
            Return CDec(res)
        Catch ex As Exception
            If omitirExcepciones Then Return Decimal.MaxValue
            Throw ex
        End Try
    End Function

    ''' <summary>Convierte un string en Double. Si el string no es un Double. Intenta evaluarlo
    ''' Si el String no es un Double  ni evaluar devuelve GENERA EXCEPCIÓN 
    ''' Si se ha pasado omitirExcepciones = TRUE -> NO GENERA EXCEPCIONES Y DEVOLVER Double.MaxValue</summary>
    <Extension()>
    Public Function A_Double(valor As String, Optional omitirExcepciones As Boolean = False) As Double
        ' Unlike the Integer, Long and Decimal versions, this one requests no error text from
        ' STR_Evalua, which catches its own failures and returns 0; a malformed expression
        ' therefore yields 0 here rather than an exception.
        Try
            If String.IsNullOrWhiteSpace(valor) Then Return Nothing
            If IsNumeric(valor) Then Return CType(valor, Double)

            Return STR_Evalua(valor)
        Catch ex As Exception
            If omitirExcepciones Then Return Double.MaxValue
            Throw ex
        End Try
    End Function


#End Region

#Region "EVALUA"
    ''' <summary>
    ''' Evaluates an arithmetic expression held in text and reports failures by returning 0 and
    ''' setting respError. The steps run in this order: parentheses are resolved recursively, then
    ''' the expression is split on +, -, *, / and ^, then named functions are applied, and whatever
    ''' is left must be a plain number.
    ''' </summary>
    <Extension()>
    Public Function STR_Evalua(expresion As String, Optional ByRef respError As String = "") As Double
        Try
            ' Nothing or an empty expression returns 0 without setting respError.
            If expresion Is Nothing OrElse expresion = "" Then Return 0

            expresion = expresion.ToUpper
            If InStr(expresion, " ") Then expresion = expresion.Replace(" ", "")
            ' PI becomes Math.PI written in the current culture, so its decimal mark matches the
            ' IsNumeric and CDbl checks at the end.
            If InStr(expresion, "PI") Then expresion = expresion.Replace("PI", Math.PI.ToString)

            '*********************************************************************************
            Do While InStr(expresion, "(") <> 0
                ' Each pass takes the first "(" and walks forward, counting nesting, to its
                ' matching ")". The inner text is evaluated recursively and spliced back in as a
                ' number. Example: "2*(3+(1+1))" evaluates "3+(1+1)" to 5 and becomes "2*5".
                Dim i_Inicio As Integer = InStr(expresion, "(")
                Dim i_Fin As Integer = 0
                Dim niv As Integer = 1 'p = pila
                For j As Integer = i_Inicio + 1 To Len(expresion)
                    Select Case Mid(expresion, j, 1)
                        Case "("
                            niv += 1
                        Case ")"
                            If niv = 1 Then
                                'Cerrar parentesis principal
                                i_Fin = j
                                Exit For
                            Else
                                niv -= 1
                            End If
                    End Select

                Next

                ' An unmatched "(" ends the evaluation with an error.
                If i_Fin = 0 Then
                    respError = "Expresión mal definida"
                    Return 0
                End If

                Dim val As String = STR_Evalua(Mid(expresion, i_Inicio + 1, i_Fin - i_Inicio - 1), respError).ToString
                Dim primera As String = Left(expresion, i_Inicio - 1)
                expresion = primera & val & Right(expresion, Len(expresion) - i_Fin)

            Loop
            '*********************************************************************************

            'Sumamos o restamos
            If CBool(InStr(expresion, "+")) Then
                If Not Opera(expresion, "+", respError) Then Return 0
            End If

            If CBool(InStr(expresion, "-")) Then
                If Not Opera(expresion, "-", respError) Then Return 0
            End If

            'Multiplicamos y dividimos
            If CBool(InStr(expresion, "*")) Then
                If Not Opera(expresion, "*", respError) Then Return 0
            End If

            If CBool(InStr(expresion, "/")) Then
                If Not Opera(expresion, "/", respError) Then Return 0
            End If

            'Elevamos
            If CBool(InStr(expresion, "^")) Then
                If Not Opera(expresion, "^", respError) Then Return 0
            End If

            '***********************************************************

            Dim i1 As Integer
            Dim d1 As Double, res As Double
            ' Each function name takes the whole rest of the expression as its argument: "SQR(16)"
            ' has already become "SQR16", its tail "16" evaluates to 4, and the text becomes
            ' whatever preceded the name followed by the result. Because arithmetic splitting runs
            ' first, "SQR(16)+1" is split at "+" before the function is seen.
            While InStr(expresion, "SQR") <> 0
                i1 = InStr(expresion, "SQR")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                ' Len - i1 - 2 skips the three letters of the name; CINT skips four (Len - i1 - 3)
                ' and LN two (Len - i1 - 1).
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Math.Sqrt(d1)
                expresion = primera & res.ToString
            End While

            While InStr(expresion, "SIN") <> 0
                i1 = InStr(expresion, "SIN")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Math.Sin(d1)
                expresion = primera & res.ToString
            End While

            While InStr(expresion, "COS") <> 0
                i1 = InStr(expresion, "COS")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Math.Cos(d1)
                expresion = primera & res.ToString
            End While

            While InStr(expresion, "TAN") <> 0
                i1 = InStr(expresion, "TAN")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Math.Tan(d1)
                expresion = primera & res.ToString
            End While

            While InStr(expresion, "ATN") <> 0
                i1 = InStr(expresion, "ATN")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Math.Atan(d1)
                expresion = primera & res.ToString
            End While

            'Abs()
            While InStr(expresion, "ABS") <> 0
                i1 = InStr(expresion, "ABS")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Math.Abs(d1)
                expresion = primera & res.ToString
            End While

            ' CINT is handled before INT, because the search for INT would also find it inside
            ' CINT.
            While InStr(expresion, "CINT") <> 0
                i1 = InStr(expresion, "CINT")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 3))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                ' CInt rounds halves to the even neighbour: 2.5 gives 2 and 3.5 gives 4.
                res = CInt(d1)
                expresion = primera & res.ToString
            End While

            While InStr(expresion, "INT") <> 0
                i1 = InStr(expresion, "INT")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Int(d1)
                expresion = primera & res.ToString
            End While

            'INT si positivo=Abs, si negativo es valor superior=ProxEntero
            While InStr(expresion, "FIX") <> 0
                i1 = InStr(expresion, "FIX")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                ' Fix drops the fraction toward zero, so -2.5 gives -2, whereas Int in the
                ' previous loop gives -3.
                res = Fix(d1)
                expresion = primera & res.ToString
            End While

            While InStr(expresion, "EXP") <> 0
                i1 = InStr(expresion, "EXP")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 2))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Math.Exp(d1)
                expresion = primera & res.ToString
            End While

            While InStr(expresion, "LN") <> 0
                i1 = InStr(expresion, "LN")
                Dim primera As String = Trim(Left(expresion, i1 - 1))
                Dim segunda As String = Trim(Right(expresion, Len(expresion) - i1 - 1))
                If segunda = "" Then
                    respError = "Error expresión"
                    Return 0
                End If

                d1 = STR_Evalua(segunda, respError)
                res = Math.Log(d1)
                expresion = primera & res.ToString
            End While

            ' A "+-" pair left by the substitutions is collapsed into a single minus.
            expresion = expresion.Replace("+-", "-")

            ' Whatever remains must be a plain number in the current culture; anything else sets
            ' an error.
            If IsNumeric(expresion) Then
                Return CDbl(expresion)
            Else
                respError = "Expresión mal definida"
                Return 0
            End If

        Catch ex As Exception
            ' Any exception is turned into its full text in respError, and the result is 0.
            respError = ex.ToString
            Return 0
        End Try


    End Function

    ''' <summary>
    ''' Splits expresion at occurrences of operacion, scanning right to left, and replaces expresion
    ''' (ByRef) with the numeric result; returning False makes STR_Evalua stop with 0.
    ''' </summary>
    Private Function Opera(ByRef expresion As String, operacion As String, Optional ByRef respError As String = "") As Boolean
        Try
            For n As Integer = Len(expresion) To 1 Step -1
                Dim t1 As String, t2 As String
                If n <> 1 Then
                    t1 = Mid(expresion, n - 1, 1)
                Else
                    t1 = ""
                End If
                t2 = Mid(expresion, n, 1)
                If t2 = operacion Then
                    ' Only an operator preceded by a digit is binary. A + or - after another
                    ' symbol, or at the start, is a sign and the scan continues, while a *, / or ^
                    ' in that position is rejected. Example: in "5--3" the second minus follows
                    ' "-" and is skipped, and the first one splits the text into 5 and -3, giving
                    ' 8.
                    Select Case t1
                        Case "1", "2", "3", "4", _
                            "5", "6", "7", "8", _
                            "9", "0"

                            Dim t3 As String = Trim(Left(expresion, n - 1))
                            Dim t4 As String = Trim(Right(expresion, Len(expresion) - n))
                            If t4 = "" Or t3 = "" Then
                                'Expresión mal definida
                                Return False
                            Else
                                Dim n1 As Double, _
                                    n2 As Double, _
                                    n3 As Double

                                ' Both sides go back through STR_Evalua, so the left part may
                                ' still hold more operators of this kind, and either part may hold
                                ' higher-binding ones.
                                n1 = STR_Evalua(t3, respError)
                                n2 = STR_Evalua(t4, respError)


                                Select Case operacion
                                    Case "+" : n3 = n1 + n2
                                    Case "-" : n3 = n1 - n2
                                    Case "*" : n3 = n1 * n2
                                    Case "/" : n3 = n1 / n2
                                    Case "^" : n3 = n1 ^ n2
                                End Select

                                ' After the split, expresion holds only the result, and the loop
                                ' keeps scanning the remaining positions of that shorter text.
                                expresion = n3.ToString
                            End If
                        Case Else
                            Dim acepto As Boolean = False
                            ' Un + o - sin cifra delante es el signo de un número (p. ej. 5--3): se sigue buscando
                            Select Case operacion
                                Case "+", "-"
                                    acepto = True
                            End Select
                            If Not acepto Then
                                Return False
                            End If


                    End Select


                End If
            Next

            Return True

        Catch ex As Exception
            ' The message carries the expression being processed, followed by the exception text.
            respError = "EVALUA: " & expresion & vbNewLine & ex.ToString
            Return False
        End Try

    End Function
#End Region
    <Extension()>
    Public Function DT_DimeCampos(dt As DataTable, Optional separador As String = ",", Optional omitirCampos() As String = Nothing) As String
        ' Lists the column names of dt joined by separador, skipping names found in omitirCampos,
        ' compared trimmed and case-insensitively: columns Id, Nombre, Fecha with {"id"} give
        ' "Nombre,Fecha". A Nothing table gives an empty string.
        Dim sal As String = ""
        If dt Is Nothing Then Return sal

        For Each col As DataColumn In dt.Columns
            Dim nombre As String = col.ColumnName

            Dim omitido As Boolean = False
            If omitirCampos Is Nothing OrElse omitirCampos.Length = 0 Then
                'no hay que omitir nada
            Else
                For Each cam In omitirCampos
                    If nombre.ToUpper.Trim = cam.ToUpper.Trim Then
                        omitido = True
                        Exit For
                    End If
                Next
            End If
            If Not omitido Then

                If sal <> "" Then sal &= separador
                sal &= nombre

            End If

        Next

        Return sal
    End Function


    <Extension()>
    Public Function XML_ElminarComentarios(ByVal texto As String, Optional ByVal iniComentario As String = "<!--", Optional ByVal finComentario As String = "-->") As String
        ' Each pass finds the first opening marker, stops if no closing marker follows it, takes
        ' the inner text with STR_TextoEntreTexto and deletes every identical comment at once:
        ' "a<!--x-->b<!--x-->c" gives "abc" in one pass. An unterminated comment and everything
        ' after it stay in place, and the counter caps the loop at 100000 passes.
        Dim cont As Integer = 0
        Do
            cont += 1
            If cont > 100000 Then Exit Do 'Evitar bucles infinitos
            Dim iniCom As Integer = InStr(texto, iniComentario)
            If iniCom > 0 Then
                Dim finCom As Integer = InStr(texto.Substring(iniCom - 1 + iniComentario.Length), finComentario)
                If finCom = 0 Then Exit Do

                Dim valor = STR_TextoEntreTexto(texto, iniComentario, finComentario)
                texto = texto.Replace(iniComentario & valor & finComentario, "")

            Else
                Exit Do
            End If

        Loop

        Return texto
    End Function


    <Extension()>
    Public Function STR_TextoEntreTexto(ByVal texto As String, _
                                        ByVal cadenaInicial As String, _
                                        ByVal cadenaFinal As String, _
                                        Optional ByVal desdePosicion As Integer = 0) As String

        ' Returns the text between the first cadenaInicial and the next cadenaFinal after it, or
        ' an empty string when either marker is empty or not found. desdePosicion first skips that
        ' many leading characters, counted from zero.
        If cadenaInicial <> "" And cadenaFinal <> "" Then

            If desdePosicion > 0 Then texto = texto.Substring(desdePosicion)

            Dim iInicio As Integer = InStr(texto, cadenaInicial)
            If iInicio = 0 Then
                Return ""
            Else
                Dim primeraMitad As String = texto.Substring(iInicio - 1 + cadenaInicial.Length)
                Dim iFinal As Integer = InStr(primeraMitad, cadenaFinal)
                If iFinal = 0 Then
                    Return ""
                Else
                    Dim TextoBueno As String = primeraMitad.Substring(0, iFinal - 1)
                    ' When the captured part holds another opening marker, the search repeats on
                    ' it so the innermost span wins: "[a[b]" with "[" and "]" gives "b".
                    If InStr(TextoBueno, cadenaInicial) > 0 Then TextoBueno = STR_TextoEntreTexto(TextoBueno & cadenaFinal, cadenaInicial, cadenaFinal)
                    Return TextoBueno
                End If
            End If
        Else
            'No os especificado BIEN
            Return ""

        End If
    End Function

    'Busca los caracteres definidos entre cadenaInicial y cadena final,
    'son un ENTERO y los sustituye 
    <Extension()>
    Public Function STR_ReemplazaCodigosAscii(ByVal texto As String, Optional ByVal cadenaInicial As String = "@<", Optional ByVal cadenaFinal As String = ">") As String
        ' Replaces numeric codes written between the markers, such as "@<65>", with the character
        ' that has that code, repeating until no marker pair is left. Nothing or an empty text
        ' gives an empty string.
        If texto Is Nothing OrElse texto = "" Then Return ""

        Dim t1 As String = texto
        Dim cont As Integer = 0
        Do While True
            cont += 1
            ' More than 10000 passes throws, with the original text in the message.
            If cont > 10000 Then Throw New Exception("Número máximo de iteraciones alcanzado. Función reemplazar códigos Ascii." & vbNewLine & texto)

            Dim s1 As String = STR_TextoEntreTexto(t1, cadenaInicial, cadenaFinal)
            ' Each pass replaces every occurrence of the same code at once. A non-numeric span
            ' between the markers stops the process and returns the text converted so far.
            If s1 <> "" Then
                'Hemos encontrado algo que reemplazar
                If IsNumeric(s1) Then
                    t1 = t1.Replace(cadenaInicial & s1 & cadenaFinal, Chr(CInt(s1)))
                Else
                    'no está bien definido
                    Return t1
                End If

            Else
                Exit Do
            End If

        Loop

        Return t1

    End Function

    'Cuenta el número de filas que contiene un texto después de pegarlo desde EXCEL
    <Extension()>
    Public Function STR_NumeroLineasTexto(ByVal texto As String, Optional ByRef numeroColumnas As Integer = Nothing) As Integer
        ' Empty text returns 0 and leaves numeroColumnas unchanged.
        If texto = "" Then Return Nothing

        ' Counts the rows and columns of tab-separated text such as a spreadsheet paste: rows are
        ' split on CR and columns are counted by the tabs in the first row. A trailing line break
        ' leaves a last piece of only LF, which is not counted, so "a<TAB>b CRLF c<TAB>d CRLF"
        ' splits into three pieces and gives 2 rows and 2 columns.
        If InStr(texto, vbNewLine) > 0 Or InStr(texto, vbTab) > 0 Then
            Dim arr() As String = texto.Split(vbCr)
            Dim last As String = arr(arr.GetUpperBound(0))
            last = last.Replace(vbCr, "").Replace(vbLf, "")
            Dim arrColumnas() As String = arr(0).Split(vbTab)
            numeroColumnas = arrColumnas.GetUpperBound(0) + 1
            If last = "" Then
                Return arr.GetUpperBound(0)

            Else
                Return arr.GetUpperBound(0) + 1
            End If

        Else
            ' Text with neither line breaks nor tabs counts as one cell.
            numeroColumnas = 1
            Return 1
        End If


    End Function

    'true si el email es valido.
    <Extension()>
    Public Function STR_EsEmailValido(ByVal direccionEmail As String, Optional ByVal darMensajeSiNoEsValido As Boolean = False) As Boolean

        ' Anchored with \A and \Z, so the whole string must match: dot-separated local parts of
        ' letters, digits and the listed symbols, an @, then dot-separated labels that start and
        ' end with a letter or digit. Case is ignored.
        Dim pattern As [String] = "\A(?:[a-z0-9!#$%&'*+/=?^_`{|}~-]+(?:\.[a-z0-9!#$%&'*+/=?^_`{|}~-]+)*@(?:[a-z0-9](?:[a-z0-9-]*[a-z0-9])?\.)+[a-z0-9](?:[a-z0-9-]*[a-z0-9])?)\Z"

        Dim sal As Boolean = System.Text.RegularExpressions.Regex.IsMatch(direccionEmail, pattern, RegexOptions.IgnoreCase)
        ' Optionally tells the user through a message box, which needs an interactive session.
        If Not sal AndAlso darMensajeSiNoEsValido Then
            MsgBox(direccionEmail & " no es una dirección de correo válida")
        End If

        Return sal

    End Function
    <Extension()>
    Public Function STR_Redondeo(ByVal valor As Double, Optional ByVal nDecimales As Integer = 0) As Double
        ' Rounds by formatting with nDecimales digits after the point and parsing back through
        ' A_Double in the same culture: 3.14159 with 2 uses "0.00", giving "3.14" and then 3.14.
        Dim pat As String = "0." & StrDup(nDecimales, "0")
        Return A_Double(Format(valor, pat))
    End Function


    ''' <summary>
    ''' Both properties read the current culture on every access, so they follow changes to the
    ''' thread culture.
    ''' </summary>
    Public ReadOnly Property SYS_SeparadorDecimalNumero As String
        Get
            Return System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
        End Get
    End Property
    Public ReadOnly Property SYS_SeparadorDecimalMoneda As String
        Get
            Return System.Globalization.NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator
        End Get
    End Property

    <Extension()>
    Public Function STR_ToBinary(ByVal DenaryNumber As Integer) _
As String
        ' Builds the binary digits by repeated halving, prepending each remainder: 6 gives 0, then
        ' 1, then 1, that is "110". Zero or negative input returns "0".
        Dim Result As String = ""

        Do While DenaryNumber > 0
            If DenaryNumber Mod 2 = 1 Then
                Result = 1 & Result
            Else
                Result = 0 & Result
            End If
            DenaryNumber \= 2
        Loop

        If Result = "" Then Return "0"
        Return Result

    End Function

    Public Const COMMIT As String = "C"
    Public Const BEGIN As String = "B"
    Public Const ROLLBACK As String = "R"


    ''' <summary>
    ''' Holds the decimal separator once SYS_SeparadorDecimal has read it, for the rest of the
    ''' process, so later culture changes are not seen.
    ''' </summary>
    Private m_sepDec As String
    Public ReadOnly Property SYS_SeparadorDecimal As String
        Get
            ' The first read requires the number and currency decimal separators to agree and
            ' throws otherwise, in Spanish when the UI culture name contains uppercase "ES" (as in
            ' es-ES) and in English in all other cases.
            If m_sepDec = "" Then
                m_sepDec = SYS_SeparadorDecimalNumero
                If m_sepDec <> SYS_SeparadorDecimalMoneda Then
                    If InStr(Globalization.CultureInfo.CurrentUICulture.ToString, "ES") = 0 Then

                        Throw New Exception("Check Windows Decimal Separator: Number " & m_sepDec & vbNewLine & "Currency: " & SYS_SeparadorDecimalMoneda)
                    Else
                        Throw New Exception("Separador decimal mal definido: Número " & m_sepDec & vbNewLine & "Moneda: " & SYS_SeparadorDecimalMoneda)

                    End If
                End If
            End If
            Return m_sepDec
        End Get
    End Property
    <Extension()>
    Public Function SQL_Texto(ByVal Numero As Double) As String
        ' ToString writes the current culture's decimal separator, so it is replaced with "." for
        ' SQL text: 3.5 under a comma culture becomes "3,5" and then "3.5".
        Dim cad As String = Numero.ToString()
        If SYS_SeparadorDecimalNumero <> "." Then
            'Si el sistema no tiene el punto como separador, lo sustituimos por "."
            cad = cad.Replace(SYS_SeparadorDecimalNumero, ".")
        End If

        Return cad
    End Function

    <Extension()>
    Public Function SQL_Numero(ByVal TextoNumero As String) As Double
        ' Inverse of SQL_Texto: every "." becomes the culture's separator before A_Double parses,
        ' so "3.5" reads as 3.5 under a comma culture. Blank text gives 0, and expressions are
        ' evaluated.
        If SYS_SeparadorDecimalNumero <> "." Then
            'Si el sistema no tiene el punto como separador, sustituimos el punto por el separador correspondiente
            TextoNumero = TextoNumero.Replace(".", SYS_SeparadorDecimalNumero)
        End If

        Return A_Double(TextoNumero)
    End Function
End Module
