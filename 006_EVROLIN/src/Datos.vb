' Shared helpers for mapping type names to SQL types and TiposBasicos, evaluating small boolean
' test expressions, filling placeholders from DataRows, converting DataTables to and from text,
' arrays and XML, and evaluating inline "@[...]" operations. VCad is the tokenizer most parsers
' here rely on: each call strips the leading token from a ByRef string, so repeated calls read
' fields left to right. Nested classes cover dates, character-shifting codes, EAN barcode text,
' number-to-words and type predicates. Fecha caches a Spanish culture and __Tipos holds shared
' default formats. Option Compare Text makes string =, <, > and Select Case here case-insensitive.
Option Compare Text

Imports TallaVik

''' <summary>
''' Every member declared directly on Datos is Shared, so the class only acts as a container. The
''' attribute does not carry over to nested classes, which declare their own where needed.
''' </summary>
<Serializable>
Public Class Datos

#Region "Varios"

    ''' <summary>
    ''' Obtine el numero de veces que se repite en una cadena un caracter
    ''' </summary>
    Shared Function NumeroRepeticiones(cadena As String, caracterRepetido As Char) As Integer

        ' Counts in one linear pass over the characters: for "a/b/c" and '/' the result is 2, and
        ' an empty string gives 0.
        Dim NumeroBarras = 0

        For Each c In cadena
            If c = caracterRepetido Then NumeroBarras += 1
        Next

        Return NumeroBarras

    End Function

    ''' <summary>
    ''' Joins two string arrays into a new one, with the first array's elements first. If one
    ''' argument is Nothing, the other array itself is returned, not a copy; if both are Nothing,
    ''' the result is Nothing.
    ''' </summary>
    Shared Function Concatenar(array1 As String(), array2 As String()) As String()

        If array1 Is Nothing Then Return array2
        If array2 Is Nothing Then Return array1

        ' VB array bounds are upper indexes, hence the -1. Lengths 2 and 1 give bound 2, a
        ' three-slot array that receives {"a","b"} and then {"c"} at offset 2.
        Dim RespArray(array1.Length + array2.Length - 1) As String

        array1.CopyTo(RespArray, 0)
        array2.CopyTo(RespArray, array1.Length)

        Return RespArray
    End Function

    ''' <summary>
    ''' Produces number text that does not depend on the culture. ToString uses the current culture,
    ''' then its decimal separator is swapped for a dot, so 3.5 formatted as "3,5" under a comma
    ''' culture comes back as "3.5". PA_Numero reverses this.
    ''' </summary>
    Public Shared Function PA_Texto(Numero As Double) As String

        Dim RespTexto As String = Numero.ToString

        If Sistema.SeparadorDecimal <> "." Then
            RespTexto = RespTexto.Replace(Sistema.SeparadorDecimal, ".")
        End If

        Return RespTexto

    End Function


    ''' <summary>
    ''' Inverse of PA_Texto: dot-separated text such as "3.5" is rewritten with the system separator
    ''' ("3,5" under a comma culture) before the A_Double extension parses it. Values stored with
    ''' PA_Texto therefore read back under any culture.
    ''' </summary>
    Public Shared Function PA_Numero(TextoNumero As String) As Double
        If Sistema.SeparadorDecimal <> "." Then
            TextoNumero = TextoNumero.Replace(".", Sistema.SeparadorDecimal)
        End If

        Return TextoNumero.A_Double
    End Function

    ''' <summary>
    ''' These Es* predicates call TipoSqlDadoDataType only for its ByRef respTipoBasico; size,
    ''' precision and scale are passed as Nothing, which is 0 for Integer. A name
    ''' TipoSqlDadoDataType does not know makes it throw, so these predicates raise an exception for
    ''' such names instead of returning False.
    ''' </summary>
    Public Shared Function EsNumerico(dataType As String) As Boolean
        Dim respTipoBasico As TiposBasicos

        TipoSqlDadoDataType(dataType, Nothing, Nothing, Nothing, Nothing, respTipoBasico)

        If respTipoBasico = TiposBasicos.Numero Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True only for names mapped to TiposBasicos.Texto (TEXT, VARCHAR, STRING, CHAR). NVARCHAR and
    ''' NTEXT map to Unicode and are reported by EsUnicode instead.
    ''' </summary>
    Public Shared Function EsTexto(dataType As String) As Boolean

        Dim respTipoBasico As TiposBasicos

        TipoSqlDadoDataType(dataType, Nothing, Nothing, Nothing, Nothing, respTipoBasico)

        If respTipoBasico = TiposBasicos.Texto Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True for NVARCHAR and NTEXT, the names TipoSqlDadoDataType classes as Unicode.
    ''' </summary>
    Public Shared Function EsUnicode(datatype As String) As Boolean

        Dim respTipoBasico As TiposBasicos

        TipoSqlDadoDataType(datatype, Nothing, Nothing, Nothing, Nothing, respTipoBasico)

        If respTipoBasico = TiposBasicos.Unicode Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True for DATETIME and DATE in any letter case, with or without a "System." prefix, e.g.
    ''' "System.DateTime".
    ''' </summary>
    Public Shared Function EsFecha(dataType As String) As Boolean

        Dim respTipoBasico As TiposBasicos

        TipoSqlDadoDataType(dataType, Nothing, Nothing, Nothing, Nothing, respTipoBasico)

        If respTipoBasico = TiposBasicos.Fecha Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True for TIME and TIMESPAN, e.g. "System.TimeSpan", which TipoSqlDadoDataType maps to the
    ''' SQL type Time.
    ''' </summary>
    Public Shared Function EsHora(dataType As String) As Boolean

        Dim respTipoBasico As TiposBasicos

        TipoSqlDadoDataType(dataType, Nothing, Nothing, Nothing, Nothing, respTipoBasico)

        If respTipoBasico = TiposBasicos.Hora Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True for BOOLEAN and BIT, both of which TipoSqlDadoDataType maps to bit.
    ''' </summary>
    Public Shared Function EsBoolean(dataType As String) As Boolean

        Dim respTipoBasico As TiposBasicos

        TipoSqlDadoDataType(dataType, Nothing, Nothing, Nothing, Nothing, respTipoBasico)

        If respTipoBasico = TiposBasicos.Boleano Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Turns a TiposBasicos value into a single set flag. Every ByRef flag is cleared first so the
    ''' caller's old values do not survive, then one is set and True is returned. Otro, Color and
    ''' Archivo match no branch, so the result is False with all flags cleared. All flags are
    ''' optional, so callers pass only the ones they need.
    ''' </summary>
    Public Shared Function TipoBasicoEs(tipoBasico As TiposBasicos, Optional ByRef esTexto As Boolean = False, Optional ByRef esNumero As Boolean = False, Optional ByRef esBoolean As Boolean = False, Optional ByRef esFecha As Boolean = False, Optional ByRef esHora As Boolean = False, Optional ByRef esUnicode As Boolean = False) As Boolean

        esTexto = False
        esNumero = False
        esFecha = False
        esHora = False
        esUnicode = False
        esBoolean = False

        If tipoBasico = TiposBasicos.Texto Then
            esTexto = True

        ElseIf tipoBasico = TiposBasicos.Unicode Then
            esUnicode = True

        ElseIf tipoBasico = TiposBasicos.Numero Then
            esNumero = True

        ElseIf tipoBasico = TiposBasicos.Fecha Then
            esFecha = True

        ElseIf tipoBasico = TiposBasicos.Hora Then
            esHora = True

        ElseIf tipoBasico = TiposBasicos.Boleano Then
            esBoolean = True

        Else
            Return False
        End If

        Return True

    End Function


    Public Shared Function Version(sVersion As String) As Version

        If sVersion Is Nothing Or sVersion = "" Then Return New Version(0, 0)

        Dim v1 = VCad(sVersion, ".").A_Integer()
        Dim v2 = VCad(sVersion, ".").A_Integer()
        Dim v3 = VCad(sVersion, ".").A_Integer()
        Dim v4 = VCad(sVersion, ".").A_Integer()

        Dim RespVersion As New Version(v1, v2, v3, v4)

        Return RespVersion

    End Function

#End Region


#Region "Funciones SQL"

    ''' <summary>
    ''' Evaluates a small test language and returns whether it holds. A "SQL:" prefix delegates to
    ''' db, and a leading &lt;REG_EX&gt;...&lt;/REG_EX&gt; block is a pattern match. Otherwise
    ''' parentheses are reduced first, then AND, then OR, and finally one comparison of two
    ''' operands. Sub-expressions are evaluated by recursive calls without db. The counter n is
    ''' shared by all loops of one call and stops evaluation with False after 1000 iterations.
    ''' </summary>
    Public Shared Function ValidarExpresion(Expresion As String, Optional db As __DB = Nothing) As Boolean

        Try
            Dim n As Integer

            ' An absent expression counts as valid, so Nothing, "" and blanks return True.
            If Expresion Is Nothing Then Return True
            If Expresion.Trim = "" Then Return True

            ' The length check keeps the bare text "SQL:" from being delegated. When db is Nothing
            ' the prefix stays in place and the text is evaluated as an ordinary expression.
            If Expresion.Length > 4 Then
                If Expresion.Substring(0, 4).ToUpper = "SQL:" Then
                    If db IsNot Nothing Then
                        Expresion = Expresion.Substring(4)
                        Return db.ValidarCondicionExpresionSql(Expresion)
                    End If
                End If
            End If

            ' The pattern is the text taken between the tags, and the input is what remains after
            ' removing the whole tag block; matching ignores case. "<REG_EX>^A\d+$</REG_EX>A12"
            ' tests "A12" against ^A\d+$ and returns True.
            If Expresion.Length > 8 Then
                If Expresion.Substring(0, 8).ToUpper = "<REG_EX>" Then
                    Dim er As String
                    er = Expresion.STR_TextoEntreTexto("<REG_EX>", "</REG_EX>")
                    Expresion = Expresion.Replace("<REG_EX>" & er & "</REG_EX>", "")
                    Return Expresion.RegEx_IsMatch(er, Text.RegularExpressions.RegexOptions.IgnoreCase)
                End If
            End If

            ' Upper-casing lets TRUE, FALSE, AND, OR and NULL be recognised in whatever case the
            ' caller wrote them, and makes later text comparisons case-blind.
            Expresion = Expresion.ToUpper

            ' Each pass evaluates the text taken between "(" and ")" recursively and replaces
            ' every identical "(x)" with TRUE or FALSE. So "(1=1) AND (2>3)" becomes "TRUE AND
            ' FALSE" before the AND stage.
            Do While InStr(Expresion, "(") > 0 And InStr(Expresion, ")") > 0
                n = n + 1
                If n > 1000 Then Return False

                Dim x As String
                Dim b As String
                x = Expresion.STR_TextoEntreTexto("(", ")")
                If Datos.ValidarExpresion(x, Nothing) Then
                    b = "TRUE"
                Else
                    b = "FALSE"
                End If

                Expresion = Expresion.Replace("(" & x & ")", b)
            Loop

            ' Splits at the first " AND " and evaluates both sides recursively, so further ANDs
            ' and ORs on the right are handled by the recursion. The result collapses to TRUE or
            ' FALSE, which ends the loop. Because AND is split before OR, "X OR Y AND Z" is read
            ' as (X OR Y) AND Z.
            Do While InStr(Expresion, " AND ") > 0
                n = n + 1
                If n > 1000 Then Return False

                Dim p As Integer
                Dim x As String
                Dim y As String
                Dim pc As Boolean
                Dim pr As Boolean
                ' InStr is 1-based: in "1=1 AND 2=2", p is 4, Substring(0, 3) gives "1=1", and
                ' Substring(8), past the five characters of " AND ", gives "2=2".
                p = InStr(Expresion, " AND ")
                x = Expresion.Substring(0, p - 1)
                y = Expresion.Substring(p + 5 - 1)
                pc = Datos.ValidarExpresion(x, Nothing)
                pr = Datos.ValidarExpresion(y, Nothing)

                If pc And pr Then
                    Expresion = "TRUE"
                Else
                    Expresion = "FALSE"
                End If
            Loop

            ' Same scheme as the AND stage, using the four-character " OR ". Only expressions
            ' without AND reach this point, so both sides are plain comparisons or further ORs.
            Do While InStr(Expresion, " OR ") > 0
                n = n + 1
                If n > 1000 Then Return False

                Dim p As Integer
                Dim x As String
                Dim y As String
                Dim pc As Boolean
                Dim pr As Boolean
                p = InStr(Expresion, " OR ")
                x = Expresion.Substring(0, p - 1)
                y = Expresion.Substring(p + 4 - 1)
                pc = Datos.ValidarExpresion(x, Nothing)
                pr = Datos.ValidarExpresion(y, Nothing)

                If pc Or pr Then
                    Expresion = "TRUE"
                Else
                    Expresion = "FALSE"
                End If
            Loop

            ' Final stage for text with no AND, OR or parentheses: either a TRUE/FALSE literal or
            ' a single comparison. When no operator is found the text does not change, so the loop
            ' repeats until n passes 1000 and returns False.
            Do Until Expresion = ""

                n = n + 1
                If n > 1000 Then Return False

                If Expresion.Trim = "TRUE" Then Return True
                If Expresion.Trim = "FALSE" Then Return False


                Dim p As Integer
                Dim oper As String = ""

                ' Two-character operators are checked before single ones; testing "=" first would
                ' split "A>=5" at the "=". The reversed spellings "=>" and "=<" are accepted and
                ' rewritten so the split below finds the normal form.
                If InStr(Expresion, "<>") > 0 Then
                    oper = "<>"
                ElseIf InStr(Expresion, ">=") > 0 Or InStr(Expresion, "=>") > 0 Then
                    oper = ">="
                    If InStr(Expresion, ">=") = 0 Then Expresion = Expresion.Replace("=>", ">=")
                ElseIf InStr(Expresion, "<=") > 0 Or InStr(Expresion, "=<") > 0 Then
                    oper = "<="
                    If InStr(Expresion, "<=") = 0 Then Expresion = Expresion.Replace("=<", "<=")
                ElseIf InStr(Expresion, "=") > 0 Then
                    oper = "="
                ElseIf InStr(Expresion, ">") > 0 Then
                    oper = ">"
                ElseIf InStr(Expresion, "<") > 0 Then
                    oper = "<"
                End If

                If oper <> "" Then
                    Dim a As String
                    Dim b As String
                    Dim isTextoA As Boolean = False
                    Dim isNumericoB As Boolean = False
                    Dim isConversionA As Boolean = False

                    ' Splits at the first occurrence of the operator: "EDAD >= 18" gives a =
                    ' "EDAD" and b = "18", both trimmed.
                    p = InStr(Expresion, oper)
                    a = Expresion.Substring(0, p - 1).Trim
                    b = Expresion.Substring(p + oper.Length - 1).Trim

                    If b <> "" Then
                        ' A quoted operand on either side has its quotes stripped and forces a
                        ' text comparison; a leading "+" forces a numeric comparison instead. The
                        ' length test keeps a lone quote from being treated as a quoted empty
                        ' string.
                        If b.Substring(0, 1) = "'" And b.Substring(b.Length - 1) = "'" And b.Length > 1 Then
                            isTextoA = True
                            b = b.Substring(1, b.Length - 2)
                        Else
                            If b.Substring(0, 1) = "+" Then
                                b = b.Substring(1)
                                isConversionA = True
                            End If
                        End If
                    End If

                    If a <> "" Then
                        If a.Substring(0, 1) = "'" And a.Substring(a.Length - 1) = "'" And a.Length > 1 Then
                            isTextoA = True
                            a = a.Substring(1, a.Length - 2)
                        Else
                            If a.Substring(0, 1) = "+" Then
                                a = a.Substring(1)
                                isConversionA = True
                            End If
                        End If
                    End If

                    ' The NULL literal stands for an empty value, so "X = NULL" is true when X is
                    ' empty.
                    If b.ToUpper = "NULL" Then b = ""
                    If a.ToUpper = "NULL" Then a = ""

                    Dim sepdec As String
                    ' Operands are written with a dot as the decimal point. Converting it to the
                    ' system separator lets IsNumeric and A_Double read "2.5" correctly under
                    ' cultures that use a comma.
                    sepdec = Extensiones.SYS_SeparadorDecimal

                    If sepdec <> "." Then
                        a = a.Replace(".", sepdec)
                        b = b.Replace(".", sepdec)
                    End If

                    ' Without quotes or "+", operands compare as numbers only when both sides are
                    ' numeric or empty. "10 > 9" is True, while "'10' > '9'" compares text and is
                    ' False because "1" sorts before "9".
                    If Not isTextoA And Not isConversionA Then
                        If (IsNumeric(a) Or a = "") And (IsNumeric(b) Or b = "") Then
                            isConversionA = True
                        End If
                    End If

                    ' Each branch returns at once. Text branches compare upper-cased strings under
                    ' Option Compare Text, so ordering follows culture-aware text sorting rather
                    ' than character codes.
                    Select Case oper
                        Case "="
                            If isConversionA Then
                                If a.A_Double = b.A_Double Then Return True Else Return False
                            Else
                                If a.ToUpper = b.ToUpper Then Return True Else Return False
                            End If
                        Case "<>"
                            If isConversionA Then
                                If a.A_Double <> b.A_Double Then Return True Else Return False
                            Else
                                If a.ToUpper <> b.ToUpper Then Return True Else Return False
                            End If
                        Case ">="
                            If isConversionA Then
                                If a.A_Double >= b.A_Double Then Return True Else Return False
                            Else
                                If a.ToUpper >= b.ToUpper Then Return True Else Return False
                            End If
                        Case "<="
                            If isConversionA Then
                                If a.A_Double <= b.A_Double Then Return True Else Return False
                            Else
                                If a.ToUpper <= b.ToUpper Then Return True Else Return False
                            End If
                        Case ">"
                            If isConversionA Then
                                If a.A_Double > b.A_Double Then Return True Else Return False
                            Else
                                If a.ToUpper > b.ToUpper Then Return True Else Return False
                            End If
                        Case "<"
                            If isConversionA Then
                                If a.A_Double < b.A_Double Then Return True Else Return False
                            Else
                                If a.ToUpper < b.ToUpper Then Return True Else Return False
                            End If
                    End Select

                End If

            Loop

            Return False

        Catch ex As Exception
            ' Any failure, including one from db or the regex engine, is rethrown with the
            ' expression text and the original exception as InnerException.
            Throw New Exception("Error validando expresión " & Expresion, ex)
        End Try

    End Function


    ''' <summary>
    ''' Devuelve el tipo dado un dataType
    ''' </summary>
    Public Shared Function TipoSqlDadoDataType(dataType As String, tamaCampo As Integer, precision As Integer, escala As Integer, Optional UsarTiposOracle As Boolean = False, Optional ByRef respTipoBasico As TiposBasicos = TiposBasicos.Otro) As String

        ' Normalises a type name from .NET, SQL Server or Oracle to a SQL type string and reports
        ' its category through respTipoBasico. Matching ignores case: the name is upper-cased and
        ' a "SYSTEM." prefix is dropped, so "System.Int32" and "int32" both become int. With
        ' UsarTiposOracle the result is then translated to Oracle forms.
        Dim respDataType As String = dataType.ToUpper
        Dim dtOriginal As String

        If InStr(respDataType, "SYSTEM.") > 0 Then
            respDataType = respDataType.Replace("SYSTEM.", "")
        End If

        '----------------------------
        If precision = 255 Then precision = 0
        ' A precision or scale of 255 is handled as 0, meaning not given, so it appears neither in
        ' decimal(p,s) nor in the Oracle NUMBER sizes below.
        If escala = 255 Then escala = 0
        '-----------------------------

        dtOriginal = respDataType

        Dim m As Integer

        ' Only the part before "(" selects the type: "VARCHAR(50)" becomes "VARCHAR" and the 50 is
        ' discarded, since the size comes from tamaCampo. dtOriginal still holds the full text for
        ' the Oracle NUMBER case.
        m = InStr(respDataType, "(")
        If m > 0 Then
            respDataType = respDataType.Substring(0, m - 1).Trim
        End If

        Select Case respDataType

            Case "TEXT"
                respTipoBasico = TiposBasicos.Texto
                respDataType = "text"

            Case "NTEXT"
                respTipoBasico = TiposBasicos.Unicode
                respDataType = "ntext"

            ' Character types take their size from tamaCampo when it is positive: ("String", 40)
            ' gives "varchar(40)", and size 0 gives plain "varchar".
            Case "VARCHAR", "STRING", "CHAR"
                respTipoBasico = TiposBasicos.Texto
                respDataType = "varchar"
                If tamaCampo > 0 Then respDataType += "(" & tamaCampo.ToString & ")"

            Case "NVARCHAR"
                respTipoBasico = TiposBasicos.Unicode
                respDataType = "nvarchar"
                If tamaCampo > 0 Then respDataType += "(" & tamaCampo.ToString & ")"


            Case "FLOAT", "SINGLE", "DOUBLE"
                respTipoBasico = TiposBasicos.Numero
                respDataType = "float"

            ' In Oracle mode NUMBER keeps its original text with precision, e.g. "NUMBER(10,2)".
            ' That string matches none of the Oracle cases below, so it is returned as is.
            Case "NUMBER"
                respTipoBasico = TiposBasicos.Numero
                If UsarTiposOracle Then
                    respDataType = dtOriginal
                Else
                    respDataType = "float"
                End If

            Case "DECIMAL"
                respTipoBasico = TiposBasicos.Numero
                respDataType = "decimal"
                ' decimal needs a precision: ("Decimal", 0, 18, 2) gives "decimal(18,2)", while
                ' precision 0 falls back to float.
                If precision > 0 Then respDataType += "(" & precision.ToString & "," & escala.ToString & ")" Else respDataType = "float"

            Case "LONG", "INT64", "UINT64", "BIGINT"
                respTipoBasico = TiposBasicos.Numero
                respDataType = "long"

            Case "INT", "INTEGER", "INT32", "INT16", "UINT32", "UINT16"
                respTipoBasico = TiposBasicos.Numero
                respDataType = "int"

            ' Returns the mixed-case "SmallInt"; the Oracle block lower-cases before matching, so
            ' it is still recognised there.
            Case "SMALLINT", "BYTE", "TINYINT"
                respTipoBasico = TiposBasicos.Numero
                respDataType = "SmallInt"

            Case "BOOLEAN", "BIT"
                respTipoBasico = TiposBasicos.Boleano
                respDataType = "bit"

            Case "DATETIME", "DATE"
                respTipoBasico = TiposBasicos.Fecha
                respDataType = "DateTime"

            Case "TIME", "TIMESPAN"
                respTipoBasico = TiposBasicos.Hora
                respDataType = "Time"

            ' Unknown names throw, and the Es* predicates above pass that exception on.
            ' respTipoBasico is set to Otro first.
            Case Else
                respTipoBasico = TiposBasicos.Otro
                Throw New Exception("TIPO DESCONOCIDO:" & dataType)
        End Select

        'por si acaso
        If respDataType <> "" Then
            ' The Oracle translation works on the lower-cased result of the mapping above. Types
            ' carrying a size, such as varchar(40) or decimal(18,2), as well as text, ntext and
            ' Time, match no case and pass through unchanged. The test "precision = Nothing"
            ' compares with 0.
            If UsarTiposOracle Then
                Select Case respDataType.ToLower
                    Case "float"
                        ' Floating types become NUMBER, defaulting to (12,3) when no precision is
                        ' given. ("Double", 0, 0, 0, True) returns "NUMBER(12,3)", and precision
                        ' 10 with scale 2 returns "NUMBER(10,2)".
                        respDataType = "NUMBER"

                        If precision = Nothing Then
                            respDataType += "(12,3)"
                        Else
                            respDataType += "(" & precision.ToString & "," & escala.ToString & ")"
                        End If

                    Case "datetime"
                        respDataType = "DATE"

                    Case "int"
                        ' Integer families default to NUMBER(7,0), NUMBER(12,0) and NUMBER(5,0). A
                        ' given precision replaces the digit count while scale stays 0, e.g.
                        ' ("Int32", 0, 9, 0, True) gives "NUMBER(9,0)".
                        respDataType = "NUMBER"
                        If precision = Nothing Then
                            respDataType += "(7,0)"
                        Else
                            respDataType += "(" & precision.ToString & ",0)"
                        End If


                    Case "long", "bigint"
                        respDataType = "NUMBER"
                        If precision = Nothing Then
                            respDataType += "(12,0)"
                        Else
                            respDataType += "(" & precision.ToString & ",0)"
                        End If

                    Case "smallint"
                        respDataType = "NUMBER"
                        If precision = Nothing Then
                            respDataType += "(5,0)"
                        Else
                            respDataType += "(" & precision.ToString & ",0)"
                        End If


                    Case "bit"
                        ' Booleans become a one-digit NUMBER holding 0 or 1.
                        respDataType = "NUMBER(1,0)"

                End Select
            End If
        End If

        Return respDataType

    End Function

    ''' <summary>
    ''' Convierte un objeto a texto. 
    ''' </summary>
    Public Shared Function A_Texto(Objeto As Object) As String
        ' Nothing becomes ""; every other value, DBNull included, uses its own ToString.
        If Objeto Is Nothing Then Return ""
        Return Objeto.ToString
    End Function


    ''' <summary>
    ''' Writes a DataTable as delimited text to a file that must not exist yet, returning True or
    ''' throwing. The text comes from the DataTable overload of A_Texto, with CrLf line ends and
    ''' captions as headers. Field separators inside values are written as "__" and CrLf as
    ''' "&lt;CrLf&gt;", so each row stays on one line.
    ''' </summary>
    Shared Function A_Archivo(DT As DataTable, Archivo As String, Optional IncluirEncabezamiento As Boolean = False, Optional ByVal SeparadorCampos As String = vbTab, Optional Codificacion As Text.Encoding = Nothing) As Boolean

        ' Reports the missing file name first when both arguments are missing; a Nothing file name
        ' compares equal to "" in VB.
        If Archivo = "" Or DT Is Nothing Then
            If Archivo = "" Then
                Throw New Exception("No se ha indicado el archivo " & Archivo)
            Else
                Throw New Exception("DataTable vacío")
            End If
        End If

        ' Refuses to overwrite: an existing file raises an exception instead of being replaced.
        If IO.File.Exists(Archivo) Then Throw New Exception("Ya existe el archivo " & Archivo)

        Dim Texto = A_Texto(DT, IncluirEncabezamiento, SeparadorCampos, vbCrLf, False, "__", "<CrLf>")

        If Codificacion Is Nothing Then
            ' append is False, so the file is created holding only this text. The encoding
            ' overload is used only when an encoding is given.
            My.Computer.FileSystem.WriteAllText(Archivo, Texto, False)
        Else
            My.Computer.FileSystem.WriteAllText(Archivo, Texto, False, Codificacion)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Dado un datatable devuelve la primera columna al array
    ''' Si se indica un numero de columna, devuelve esa columna en el array
    ''' </summary>
    Public Shared Function A_Array(dt As DataTable, Optional columna As Integer = 0) As String()

        ' Reads one column of every row as strings, selected by index (default the first). An
        ' empty table gives a zero-length array because the bound is -1, and DBNull cells become
        ' "". A column index outside the table throws.
        If dt Is Nothing Then Return Nothing
        Dim nLineas = dt.Rows.Count
        Dim respArray(nLineas - 1) As String

        For n = 0 To nLineas - 1
            respArray(n) = dt.Rows(n)(columna).ToString
        Next

        Return respArray

    End Function

    ''' <summary>
    ''' Rewrites each variable marker prefijoIni+"VAR:"+name+sufijoIni as
    ''' prefijoFin+"VAR:"+name+sufijoFin, e.g. "{{VAR:x}}" to "~{VAR:x}~" and back.
    ''' ReemplazarCamposEntreTexto uses this to hide variables from its "{{...}}" pass and restore
    ''' them afterwards. The search ignores case, and the loop ends after at most 501 passes.
    ''' </summary>
    Private Shared Function __ReemplazarPrefijoVariablesInstruccionSql(instruccionSql As String, prefijoIni As String, prefijoFin As String, sufijoIni As String, sufijoFin As String) As String

        Dim Respuesta As String = instruccionSql
        Dim prefVar As String
        Dim n As Integer = 0

        Do While InStr(Respuesta, prefijoIni & "VAR:", vbTextCompare) > 0
            n = n + 1
            prefVar = Respuesta.STR_TextoEntreTexto(prefijoIni & "VAR:", sufijoIni)
            Respuesta = Respuesta.Replace(prefijoIni & "VAR:" & prefVar & sufijoIni, prefijoFin & "VAR:" & prefVar & sufijoFin)
            If n > 500 Then Exit Do
        Loop

        Return Respuesta

    End Function

    ''' <summary>
    ''' Dada una línea de texto. Sustituye el valor de los campos entre almohadillas o esos caracteres que pide que se pongan.
    ''' </summary>
    ''' <param name="lanzarExcepcionSiUnCampoNoEstaEnElDatarow">Si se por ej se quiere evaluar un texto con varios datarow y ciertos campos pueden no venir en ciertos datarows</param>
    Shared Function ReemplazarCamposEntreTexto(ByRef lineaTexto As String, dr As DataRow, Optional tipoConexion As __DB.TiposConexion = __DB.TiposConexion.SQL, Optional cIni As String = "##", Optional cFin As String = "##", Optional lanzarExcepcionSiUnCampoNoEstaEnElDatarow As Boolean = False) As Boolean

        ' RespCampo is declared outside the Try so the final error message can name the field
        ' being processed when the failure happened.
        Dim RespCampo As String = ""

        Try

            Dim iCiclo As Integer
            Dim maxiciclo As Integer

            ' With the default "##" markers, four syntaxes are filled in turn: ##x##, @C{x}, @C<x>
            ' and {{x}}. Custom markers select a single pass using just those markers.
            If cIni = "##" AndAlso cFin = "##" Then
                maxiciclo = 4
            Else
                maxiciclo = 1
            End If

            For iCiclo = 1 To maxiciclo

                Dim esVariableTipo As Boolean = False

                Select Case iCiclo
                    Case 1
                        'Nos han pasado la cadena ya montada
                    Case 2
                        cIni = "@C{"
                        cFin = "}"
                    Case 3
                        cIni = "@C<"
                        cFin = ">"
                    Case 4
                        cIni = "{{"
                        cFin = "}}"
                        ' Before the {{...}} pass, {{VAR:name}} markers are disguised as
                        ' ~{VAR:name}~ so they are not taken as fields; they are restored after
                        ' the pass.
                        If InStr(lineaTexto, "{{VAR:", vbTextCompare) <> 0 Then
                            lineaTexto = __ReemplazarPrefijoVariablesInstruccionSql(lineaTexto, "{{", "~{", "}}", "}~")
                            esVariableTipo = True
                        End If

                End Select

                Dim n As Integer = 0

                ' Each iteration fills one placeholder and replaces every identical copy of it. A
                ' value that itself contains the start marker is processed again on a later
                ' iteration. The 10000 cap ends a run in which the marker is never removed.
                Do While InStr(lineaTexto, cIni, vbTextCompare) > 0

                    n = n + 1
                    If n > 10000 Then
                        Throw New Exception("CAMPOS MAL DEFINIDOS. Más de 10000 iteraciones: " & lineaTexto) 'campos mal definidos
                    End If

                    Dim RC As String
                    Dim TipoCampo As String = ""
                    Dim defValText As String = ""

                    ' Field syntax is "campo!tipo" (with "~" accepted for "!"), or "campo::tipo"
                    ' and "campo:tipo". VCad returns the field name before the first separator and
                    ' leaves the type in TipoCampo. "Hora:HH:mm" gives field Hora and format
                    ' HH:mm; "::" is tried first, so "Hora::HH:mm" gives the same.
                    RC = lineaTexto.STR_TextoEntreTexto(cIni, cFin)
                    TipoCampo = RC
                    TipoCampo = TipoCampo.Replace("~", "!")
                    RespCampo = VCad(TipoCampo, "!")

                    If TipoCampo = "" And InStr(RespCampo, "::", vbTextCompare) > 0 Then
                        TipoCampo = RespCampo
                        RespCampo = VCad(TipoCampo, "::")
                    ElseIf TipoCampo = "" And InStr(RespCampo, ":", vbTextCompare) > 0 Then
                        TipoCampo = RespCampo
                        RespCampo = VCad(TipoCampo, ":")
                    End If

                    ' An empty field name leaves defValText empty, so the placeholder is simply
                    ' removed. With dr Nothing every placeholder is removed.
                    If RespCampo <> "" Then

                        If dr Is Nothing Then
                            defValText = ""
                        Else

                            Try

                                ' No type means the raw value text; DBNull gives "".
                                If TipoCampo = "" Then
                                    defValText = dr(RespCampo).ToString
                                Else
                                    ' Select Case follows Option Compare Text, so "nsql" and
                                    ' "NSQL" name the same type.
                                    Select Case TipoCampo
                                        ' Builds a numeric SQL literal via __DB.__SQL.__A_Numero.
                                        ' A non-numeric value leaves the text empty rather than
                                        ' NULL.
                                        Case "NumeroSql", "SqlNumber", "NSQL"
                                            If IsNumeric(dr(RespCampo)) Then
                                                defValText = __DB.__SQL.__A_Numero(CDbl(dr(RespCampo)))
                                            End If
                                        ' Date values become SQL date literals for tipoConexion,
                                        ' without the time; anything that is not a date becomes
                                        ' the SQL keyword NULL. The next case differs only in
                                        ' passing True to include the time.
                                        Case "FechaSql", "SqlDate", "FSQL"
                                            If IsDate(dr(RespCampo)) Then
                                                defValText = __DB.__SQL.__A_Fecha(CDate(dr(RespCampo)), False, tipoConexion)
                                            Else
                                                defValText = "NULL"
                                            End If
                                        Case "FechaSql_H", "FechaHoraSql", "SqlDateTime", "FHSQL"
                                            If IsDate(dr(RespCampo)) Then
                                                defValText = __DB.__SQL.__A_Fecha(CDate(dr(RespCampo)), True, tipoConexion)
                                            Else
                                                defValText = "NULL"
                                            End If
                                        ' Text values are quoted by the SQL_EntreComillas
                                        ' extension.
                                        Case "TextoSql", "SqlText", "''", "TSQL"
                                            defValText = dr(RespCampo).ToString.SQL_EntreComillas
                                        ' CInt(True) is -1 in VB, so Math.Abs turns True into "1"
                                        ' and False into "0".
                                        Case "BoolSql", "BooleanSql", "SqlBool", "SqlBoolean"
                                            defValText = Math.Abs(CInt(A_Boolean_O(dr(RespCampo)))).ToString
                                        ' Any other type is treated as a VB Format pattern:
                                        ' "Importe:#,##0.00" formats the Importe value with that
                                        ' pattern.
                                        Case Else
                                            defValText = Format(dr(RespCampo), TipoCampo)
                                    End Select
                                End If
                            Catch ex As Exception
                                ' A missing column or a failed conversion either aborts the whole
                                ' call or, by default, removes that placeholder. The default suits
                                ' text evaluated against rows that lack some fields.
                                If lanzarExcepcionSiUnCampoNoEstaEnElDatarow Then
                                    Throw New Exception("Error reemplazando campos en " & lineaTexto, ex)
                                Else
                                    defValText = ""
                                End If
                            End Try

                        End If

                    End If


                    ' String.Replace is ordinal and replaces every occurrence, so repeated uses of
                    ' the same placeholder are filled in one step.
                    lineaTexto = lineaTexto.Replace(cIni & RC & cFin, defValText)

                Loop

                ' Restores the disguised {{VAR:...}} markers so a later variable substitution
                ' still finds them.
                If esVariableTipo Then
                    lineaTexto = __ReemplazarPrefijoVariablesInstruccionSql(lineaTexto, "~{", "{{", "}~", "}}")
                End If

            Next

            Return True

        Catch ex As Exception
            ' The rethrown message carries the last field name and the full text of the inner
            ' error, but not the exception object itself.
            Throw New Exception("Error reemplazando campo: " & RespCampo & vbCrLf & ex.ToString)
        End Try

    End Function

#End Region


    '''' Funciones TO DATATABLE

    Public Shared Function A_Datarow(campos() As String, valores() As Object, Optional ByRef respDT As DataTable = Nothing, Optional nombreDatatable As String = "") As DataRow


        ' Builds a new one-row DataTable from parallel arrays of names and values, returning the
        ' row and, through respDT, the table. campos set to Nothing gives Nothing; valores needs
        ' at least as many entries as campos.
        If campos Is Nothing Then Return Nothing

        '----------------------------------------------------------------------------
        'Quitamos si los hubiera los campos vacios

        Dim encontrado As Boolean
        Dim PosIni As Integer

        ' Entries with an empty or Nothing name are dropped together with the value at the same
        ' index. After each removal the scan restarts from the top, because indexes shift.
        ' {"A","","B"} with {1,2,"x"} leaves A and B with 1 and "x".
        Do
            encontrado = False
            PosIni = campos.GetUpperBound(0)
            For i = PosIni To 0 Step -1
                If campos(i) Is Nothing OrElse campos(i) = "" Then
                    campos = campos.Array_RemoveAt(i)
                    valores = valores.Array_RemoveAt(i)
                    encontrado = True
                    Exit For
                End If
            Next
            If encontrado = False Then Exit Do
        Loop
        '-----------------------------------------------------------------------------

        If nombreDatatable = "" Then
            respDT = New DataTable
        Else
            respDT = New DataTable(nombreDatatable)
        End If

        ' Each column takes the runtime type of its value, so 1 makes an Int32 column. A Nothing
        ' or DBNull value gives a column created without a type, which DataTable makes String.
        For i = 0 To campos.GetUpperBound(0)

            If IsDBNull(valores(i)) OrElse valores(i) Is Nothing Then
                respDT.Columns.Add(campos(i))
            Else
                respDT.Columns.Add(campos(i), valores(i).GetType)
            End If

        Next

        Dim respDR As DataRow
        ' Rows.Add with an object array fills columns in order and returns the new row, already
        ' attached to respDT.
        respDR = respDT.Rows.Add(valores)

        Return respDR

    End Function

    ''' <summary>
    ''' Convierte un datatable en un string con las cabeceras (nombre de campos) a nivel de columnas y los valores
    ''' separados entre si por separadorCampos y entre si por separadorLineas
    ''' </summary>
    Shared Function A_Texto(DT As DataTable, Optional incluirEncabezamiento As Boolean = False, Optional separadorCampos As String = vbTab, Optional separadorLineas As String = vbCrLf, Optional usarColumnNameEnEncabezamientos As Boolean = False, Optional comodinSeparadorCampos As String = "__", Optional comodinSaltoLinea As String = "<CrLf>") As String

        ' Nothing gives "", and so does a table with no columns. Fields are joined by
        ' separadorCampos and rows by separadorLineas, with a header line first when requested.
        ' Separators found inside a value are replaced by the comodin texts so each row keeps its
        ' shape.
        If DT IsNot Nothing Then

            Dim Sb As New Text.StringBuilder
            Dim masdeUnaLinea As Boolean
            Dim texto As String
            Dim nColumnas As Integer

            ' masdeUnaLinea puts the line separator before every line except the first, so there
            ' is no trailing separator. Header A,B and one row (1,"x<Tab>y") give "A<Tab>B", CrLf,
            ' "1<Tab>x__y".
            masdeUnaLinea = False
            nColumnas = DT.Columns.Count

            If nColumnas = 0 Then Return ""

            If incluirEncabezamiento Then
                For n = 0 To nColumnas - 1
                    If n > 0 Then Sb.Append(separadorCampos)
                    ' Headers use Caption by default, which DataTable keeps equal to ColumnName
                    ' unless it is changed.
                    If usarColumnNameEnEncabezamientos Then
                        texto = DT.Columns(n).ColumnName
                    Else
                        texto = DT.Columns(n).Caption
                    End If
                    If InStr(texto, separadorCampos, vbTextCompare) > 0 Then texto = texto.Replace(separadorCampos, comodinSeparadorCampos)
                    If InStr(texto, separadorLineas, vbTextCompare) > 0 Then texto = texto.Replace(separadorLineas, comodinSaltoLinea)
                    Sb.Append(texto)
                Next
                masdeUnaLinea = True
            End If

            For Each dr As DataRow In DT.Rows
                If masdeUnaLinea Then Sb.Append(separadorLineas)
                For n = 0 To nColumnas - 1
                    If n > 0 Then Sb.Append(separadorCampos)
                    texto = dr.Item(n).ToString
                    If InStr(texto, separadorCampos, vbTextCompare) > 0 Then texto = texto.Replace(separadorCampos, comodinSeparadorCampos)
                    If InStr(texto, separadorLineas, vbTextCompare) > 0 Then texto = texto.Replace(separadorLineas, comodinSaltoLinea)
                    Sb.Append(texto)
                Next
                masdeUnaLinea = True
            Next

            Return Sb.ToString

        Else
            Return ""
        End If

    End Function


    ''' <summary>
    ''' Builds a table from the public instance fields, not properties, of the first item's runtime
    ''' type, one column per field. Every item must expose those same fields. An empty list gives
    ''' Nothing. The type parameter t is not used in the body.
    ''' </summary>
    Shared Function A_DataTable(Of t)(list As IList, Optional nombreDataTable As String = "") As DataTable

        If list.Count = 0 Then Return Nothing
        Dim RespDT As DataTable

        If nombreDataTable = "" Then
            RespDT = New DataTable
        Else
            RespDT = New DataTable(nombreDataTable)
        End If

        Dim properties() As System.Reflection.FieldInfo
        properties = list.Item(0).GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)

        For Each pr As System.Reflection.FieldInfo In properties
            RespDT.Columns.Add(pr.Name, pr.FieldType)
        Next

        Dim DR As DataRow

        ' Each item becomes a row by reading every field through reflection.
        For Each item In list
            DR = RespDT.NewRow
            For Each pr As Reflection.FieldInfo In properties
                DR(pr.Name) = pr.GetValue(item)
            Next
            RespDT.Rows.Add(DR)
        Next

        Return RespDT

    End Function

    ''' <summary>
    ''' Resolves a bound data source into a DataTable. A DataSet yields the table named by
    ''' dataMember, or its first table; a DataView yields its whole underlying Table rather than the
    ''' filtered rows. Any other source gives Nothing.
    ''' </summary>
    Shared Function DataSource_DT(dataSource As Object, Optional dataMember As String = "") As DataTable

        If TypeOf (dataSource) Is DataSet Then
            Return A_DataTable(CType(dataSource, DataSet), dataMember)

        ElseIf TypeOf (dataSource) Is DataTable Then
            Return CType(dataSource, DataTable)

        ElseIf TypeOf (dataSource) Is DataView Then
            Dim dv As DataView
            dv = CType(dataSource, DataView)
            Return dv.Table

        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Clone copies structure only (columns and constraints, no rows); Nothing passes through.
    ''' </summary>
    Shared Function DT_Clone(dt As DataTable) As DataTable

        If dt Is Nothing Then Return Nothing

        Return dt.Clone

    End Function

    ''' <summary>
    ''' Copy duplicates structure and rows, so later changes to the result do not reach dt; Nothing
    ''' passes through.
    ''' </summary>
    Shared Function DT_Copy(dt As DataTable) As DataTable

        If dt Is Nothing Then Return Nothing

        Return dt.Copy

    End Function


    '''' Fin Funciones TO DATATABLE


    Shared Function A_DataTable(ds As DataSet, tabla As String) As DataTable

        ' An empty name selects the first table, and a name lookup returns Nothing when the
        ' DataSet has no such table. ds must not be Nothing.
        If tabla = "" Then
            Return ds.Tables(0)
        Else
            Return ds.Tables(tabla)
        End If

    End Function

    ''' <summary>
    ''' Parses text in the layout A_Texto writes; the comodin replacements are not undone. With
    ''' DtBase, rows are appended to that table and no columns are created. Otherwise columns come
    ''' from the first line: named from it when incluyeEncabezamiento is set, and auto-named
    ''' (Column1, Column2, ...) otherwise. "" gives Nothing.
    ''' </summary>
    Shared Function A_DataTable(Texto As String, NombreDataTable As String, Optional incluyeEncabezamiento As Boolean = False, Optional separadorCampos As String = vbTab, Optional separadorLineas As String = vbCrLf, Optional DtBase As DataTable = Nothing) As DataTable

        If Texto = "" Then Return Nothing

        Dim esTemplate As Boolean = False
        Dim RespDT As DataTable

        If DtBase Is Nothing Then
            RespDT = New DataTable(NombreDataTable)
        Else
            RespDT = DtBase
            esTemplate = True
        End If


        Dim Lineas() As String
        Lineas = Texto.Split(New String() {separadorLineas}, StringSplitOptions.None)

        For nl = 0 To Lineas.GetUpperBound(0)

            Dim Hilera() As String
            ' Only the first character of separadorCampos is used to split.
            Hilera = Lineas(nl).Split(CChar(separadorCampos))

            If nl = 0 Then
                If Not esTemplate Then
                    If incluyeEncabezamiento Then
                        For Each column In Hilera
                            RespDT.Columns.Add(column)
                        Next
                    Else
                        For Each column In Hilera
                            RespDT.Columns.Add()
                        Next
                    End If
                End If
            End If

            ' The header line is skipped even when DtBase supplied the columns, so a file with
            ' headers can be appended to an existing table.
            If nl = 0 And incluyeEncabezamiento Then
                Continue For
            End If

            ' Fields fill columns in order; a trailing line separator yields a last row whose
            ' first field is empty.
            RespDT.Rows.Add(Hilera)

        Next

        Return RespDT

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Funciones auxiliares

    Shared Function Swap(ByRef valor1 As Double, ByRef valor2 As Double) As Boolean
        ' Exchanges the two variables through a temporary. The Boolean result is always True and
        ' carries no information.
        Dim valorTemp As Double
        valorTemp = valor1
        valor1 = valor2
        valor2 = valorTemp
        Return True
    End Function

    ''' <summary>
    ''' Same exchange for Single values.
    ''' </summary>
    Shared Function Swap(ByRef valor1 As Single, ByRef valor2 As Single) As Boolean
        Dim valorTemp As Single
        valorTemp = valor1
        valor1 = valor2
        valor2 = valorTemp
        Return True
    End Function

    ''' <summary>
    ''' Same exchange for Integer values.
    ''' </summary>
    Shared Function Swap(ByRef valor1 As Integer, ByRef valor2 As Integer) As Boolean
        Dim valorTemp As Integer
        valorTemp = valor1
        valor1 = valor2
        valor2 = valorTemp
        Return True
    End Function


    ''' <summary>
    ''' Rnd returns a value in [0, 1), so the scaled value lies in [desde, hasta+1) and Int keeps
    ''' the result within desde..hasta inclusive; desde 1 and hasta 6 give 1 to 6. Randomize reseeds
    ''' the generator from the system timer on every call.
    ''' </summary>
    Public Shared Function NumeroAleatorio(desde As Integer, hasta As Integer) As Integer
        Randomize()
        Return CInt(Int(((hasta - desde + 1) * Rnd()) + desde))
    End Function


    ''' <summary>
    ''' Dado un vector y un valor. Lo aumenta en una posicion y mete el valor en ella
    ''' </summary>
    Shared Function Array_Incrementar(ByRef vector() As String, valor As String) As Boolean
        ' Appends by growing the array one slot with ReDim Preserve, which copies the elements
        ' each time. A Nothing array becomes a one-element array.
        Dim n As Integer

        If vector Is Nothing Then
            ReDim vector(0)
            n = 0
        Else
            n = vector.GetUpperBound(0) + 1
            ReDim Preserve vector(n)
        End If
        vector(n) = valor

        Return True

    End Function

    ''' <summary>
    ''' Funcion tipica Basic VB.6 para extraer una cadena de texto hasta un separador
    ''' Si no se pone separador, es pasar la primera palabra que estuviera separada por espacios o por tabuladores
    ''' La funcion va acortando la cadena original hasta extraerle la primera palabra, le quita los espacios en
    ''' blanco de delante y retorna la cadena extraida
    ''' </summary>
    ''' <param name="CadenaTexto">Cadena a la que se va a extraer el bucle. Muy importante que le llega por referencia y por tanto es modificada</param>
    ''' <param name="Separador">Si no se pone, es espacio o tabulador</param>
    Public Shared Function VCad(ByRef cadenaTexto As String, Optional separador As String = "") As String

        ' Returns the text before the first separator and leaves what follows it in cadenaTexto,
        ' so repeated calls read fields left to right; the search ignores case. With no separator
        ' found, the whole text is returned and cadenaTexto becomes "". With no separator given,
        ' the earlier of tab or space splits and the rest is trimmed: "uno  dos tres" returns
        ' "uno" and leaves "dos tres". An explicit separator leaves the rest untrimmed.
        Dim posSeparador As Integer
        Dim longSeparador As Integer
        Dim RespCadena As String
        Dim LineaModif As String

        If separador = "" Then
            Dim p As Integer
            Dim x As Integer
            p = InStr(cadenaTexto, vbTab, vbTextCompare)
            x = InStr(cadenaTexto, " ", vbTextCompare)
            If p > 0 Then
                If x > 0 Then
                    ' The smaller positive position wins, so "a b<Tab>c" splits at the space.
                    If p > x Then posSeparador = x Else posSeparador = p
                Else
                    posSeparador = p
                End If
            Else
                If x > 0 Then posSeparador = x
            End If
            longSeparador = 1
        Else
            posSeparador = InStr(cadenaTexto, separador, vbTextCompare)
            longSeparador = separador.Length
        End If

        If posSeparador = 0 Then
            RespCadena = cadenaTexto
            LineaModif = ""
        Else
            Dim inicio As Integer
            Dim Final As Integer

            inicio = posSeparador
            ' Final is the 0-based index just past the separator. For "ab::cd" with "::",
            ' posSeparador is 3 and Final is 4, so "ab" is returned and "cd" is left.
            Final = posSeparador + longSeparador - 1

            RespCadena = cadenaTexto.Substring(0, inicio - 1)
            LineaModif = cadenaTexto.Substring(Final, cadenaTexto.Length - Final)

            If separador = "" Then LineaModif = LineaModif.Trim

        End If

        cadenaTexto = LineaModif

        Return RespCadena

    End Function

    ''' <summary>
    '''  Funcion que extrae el ultimo VCad tras el separador
    '''  La cadena original se extrae a la izquierda la cadena devuelta (incluido el separador final), y lo 
    '''  devuelto a la derecha
    ''' </summary>
    Public Shared Function VCadR(ByRef CadenaTexto As String, Separador As String) As String

        ' Mirror of VCad working from the right, for single-character separators: "a.b.c" with "."
        ' returns "c" and leaves "a.b". Without the separator, the whole text is returned and
        ' CadenaTexto becomes "".
        Dim RespCadena As String
        Dim pc() As String

        pc = CadenaTexto.Split(CChar(Separador))

        If pc Is Nothing OrElse pc.Length = 1 Then
            RespCadena = CadenaTexto
            CadenaTexto = ""
            Return RespCadena
        Else
            RespCadena = pc(pc.GetUpperBound(0))
            ' Cuts the returned piece and the separator off the end, which is why only the last
            ' split piece is needed.
            CadenaTexto = CadenaTexto.Substring(0, CadenaTexto.Length - RespCadena.Length - Separador.Length)
            Return RespCadena
        End If

    End Function


    ''' <summary>
    ''' Funcion que convierte un texto en un conjunto de lineas
    ''' </summary>
    ''' <param name="Texto">El texto que se desea "partir"</param>
    ''' <param name="LongitudParrafo">Indica el numero de caracteres maximo por linea.</param>
    ''' <remarks>
    ''' Si manda espacios,los respeta, si es el primer caracter y espacio necesario, no lo respeta
    ''' </remarks>
    Public Shared Function ConvertirTextoEnParrafo(Texto As String, ByRef LongitudParrafo As Integer, Optional ByRef RespNumeroLineas As Integer = 0) As String

        Dim Resto As String
        Dim Respuesta As String
        Dim Cadena As String
        Dim PosCR As Integer
        Dim Car As String
        Dim NL As Integer
        Dim CarSobrante As String

        ' Works on Resto, the text not yet placed, with CrLf normalised to LF. Output lines are
        ' joined with LF, and each is passed through STR_PonEspacios with the width.
        CarSobrante = ""
        Resto = Texto.Replace(vbCrLf, vbLf)
        Respuesta = ""

        ' Trailing line breaks are dropped so they do not produce empty final lines; text made
        ' only of line breaks returns "".
        While Len(Resto) > 0
            If Right(Resto, 1) = vbLf Then
                Resto = Left(Resto, Len(Resto) - 1)
            Else
                Exit While
            End If
        End While

        If Len(Resto) <= 0 Then
            Return ""
        End If

        ' A non-positive width disables wrapping: the original text comes back, not the normalised
        ' one, and counts as one line.
        If LongitudParrafo <= 0 Then
            If Texto <> "" Then RespNumeroLineas = 1
            Return (Texto)
        End If

        Do While True
            ' When the remainder fits on one line it becomes the last line and the loop ends; this
            ' is the loop's only exit.
            If Len(Resto) <= LongitudParrafo Then
                If Respuesta <> "" Then Respuesta = Respuesta & vbLf
                Respuesta = Respuesta & Resto.STR_PonEspacios(LongitudParrafo)
                NL = NL + 1
                Exit Do
            End If

            ' Takes one character more than the width, so a space right after a full line can
            ' serve as the break.
            Cadena = Left(Resto, LongitudParrafo + 1)
            CarSobrante = ""
            ' An explicit line break within reach ends the line there; after normalisation this is
            ' normally an LF.
            PosCR = InStr(Cadena, Chr(13), vbTextCompare)
            If PosCR = 0 Then
                PosCR = InStr(Cadena, Chr(10), vbTextCompare)
            End If

            ' Otherwise the break is the last space within width+1 characters, found by scanning
            ' backwards, and the space itself is dropped. Width 5 and "ab cdef": Cadena is "ab
            ' cde", the space is at 3, the line is "ab" and Resto becomes "cdef".
            If PosCR = 0 Then
                PosCR = LongitudParrafo + 2
                Do
                    PosCR = PosCR - 1
                    If PosCR = 0 Then
                        Exit Do
                    End If
                    Car = Mid(Cadena, PosCR, 1)
                    If Car = " " Then
                        Exit Do
                    End If
                Loop
                ' With no usable space (none, or only at position 1), the line is cut hard at the
                ' width and the extra character taken into Cadena is put back in front of Resto,
                ' so nothing is lost. Width 5 and "abcdefgh" give "abcde", then Resto "fgh".
                If PosCR <= 1 Then
                    PosCR = LongitudParrafo + 1
                    CarSobrante = Right(Cadena, 1)
                Else
                    CarSobrante = ""
                End If
            End If

            If Respuesta <> "" Then Respuesta = Respuesta & vbLf
            NL = NL + 1
            Respuesta = Respuesta & Left(Cadena, PosCR - 1).STR_PonEspacios(LongitudParrafo)
            ' Removes PosCR characters from Resto (the line plus its break character) and prefixes
            ' any character kept back.
            Resto = CarSobrante & Right(Resto, Len(Resto) - PosCR)
        Loop

        ' The line count is returned through the optional ByRef argument.
        RespNumeroLineas = NL

        Return Respuesta
    End Function


    ''' <summary>
    ''' Evaluates inline operations written as CadenaInicio + "Func:value:arg" + CadenaFinal (by
    ''' default "@[...]") and replaces each with its result. An operation containing another start
    ''' marker is resolved by a recursive call starting further in, so inner operations are replaced
    ''' first and outer ones then see their results. Unknown function names are replaced by "", and
    ''' an operation with no function name stops processing.
    ''' </summary>
    Shared Function ReemplazarOperaciones(Texto As String, Optional CadenaInicio As String = "@[", Optional CadenaFinal As String = "]", Optional PosicionInicial As Integer = 0) As String


        '29/03/2007 --> Permitimos recomposiciones para que las operaciones puedan estar tb a su vez sobre las operaciones

        Dim NumeroRecomposiciones As Integer = 0
        Dim RespTextoBase As String
        Dim Operacion As String
        Dim PosAnidada As Integer
        Dim Funcion As String

        Do

            NumeroRecomposiciones = NumeroRecomposiciones + 1
            ' Reads the next operation from PosicionInicial; an empty result means none remain and
            ' ends the loop.
            Operacion = Texto.STR_TextoEntreTexto(CadenaInicio, CadenaFinal, PosicionInicial)

            If Operacion = "" Then Exit Do

            ' A start marker inside the taken text means nesting. The recursive call begins past
            ' the outer marker so it picks up the inner operation.
            PosAnidada = InStr(Operacion, CadenaInicio, vbTextCompare)

            If PosAnidada > 0 Then
                Texto = ReemplazarOperaciones(Texto, CadenaInicio, CadenaFinal, PosicionInicial + PosAnidada)
            Else

                Dim strFuncion As String
                Dim sepFuncion As Boolean

                RespTextoBase = Operacion
                ' Splits off the function name; the rest is the value and an optional argument.
                ' "Abs:-5:0" gives function Abs, value -5 and argument 0, and Format(5, "0")
                ' yields "5".
                Funcion = VCad(RespTextoBase, ":") 'separador de la funcion
                strFuncion = ""
                sepFuncion = False

                ' A doubled colon is an escaped literal colon in the value. It is hidden as
                ' "@sep@" during the split and turned back into ":" afterwards, so "Trim:a::b "
                ' yields "a:b".
                If InStr(RespTextoBase, "::", vbTextCompare) > 0 Then
                    RespTextoBase = RespTextoBase.Replace("::", "@sep@")
                    sepFuncion = True
                End If

                ' strFuncion receives everything after the value's colon: a format for the numeric
                ' functions, or the arguments for Right, Left and Replace.
                If InStr(RespTextoBase, ":", vbTextCompare) > 0 Then
                    strFuncion = RespTextoBase
                    RespTextoBase = VCad(strFuncion, ":")
                End If

                If sepFuncion Then RespTextoBase = RespTextoBase.Replace("@sep@", ":")

                Dim Resultado As String

                If Funcion <> "" Then

                    Dim f As String = Funcion.ToUpper

                    If f = "Eval".ToUpper Then

                        ' Eval, Floor, Int and Abs parse the value with the A_Double or A_Integer
                        ' extension and format the number using strFuncion as a VB Format pattern.
                        Resultado = Format(RespTextoBase.A_Double, strFuncion)

                    ElseIf f = "Trim".ToUpper Then

                        Resultado = RespTextoBase.Trim

                    ElseIf f = "LTrim".ToUpper OrElse f = "TrimStart".ToUpper Then

                        Resultado = RespTextoBase.TrimStart

                    ElseIf f = "RTrim".ToUpper OrElse f = "TrimEnd".ToUpper Then

                        Resultado = RespTextoBase.TrimEnd

                    ElseIf f = "Floor".ToUpper Then

                        Resultado = Format(Math.Floor(RespTextoBase.A_Double), strFuncion)


                    ElseIf f = "Int".ToUpper Then

                        Resultado = Format(RespTextoBase.A_Integer, strFuncion)

                    ElseIf f = "Abs".ToUpper Then

                        Resultado = Format(Math.Abs(RespTextoBase.A_Double), strFuncion)


                    ElseIf f = "Right".ToUpper OrElse f = "Left".ToUpper Then

                        ' Right and Left pad or cut a text to nc characters. In "Right:5:42:0", nc
                        ' is 5, the text is 42 and the pad is 0, giving "00042". Without a pad
                        ' character a space is used, and Left pads on the right.
                        Dim nc As Integer
                        Dim sepF1 As String

                        nc = CInt(RespTextoBase)

                        Dim SepF2 As String

                        If InStr(strFuncion, ":", vbTextCompare) > 0 Then
                            SepF2 = strFuncion
                            sepF1 = VCad(SepF2, ":")
                        Else
                            sepF1 = strFuncion
                            SepF2 = " "
                        End If


                        If Funcion.ToUpper = "Right".ToUpper Then
                            If sepF1.Length >= nc Then
                                Resultado = Right(sepF1, nc)
                            Else
                                Resultado = StrDup(nc - sepF1.Length, CChar(SepF2)) & sepF1
                            End If
                        Else
                            If sepF1.Length >= nc Then
                                Resultado = Left(sepF1, nc)
                            Else
                                Resultado = sepF1 & StrDup(nc - sepF1.Length, CChar(SepF2))
                            End If
                        End If


                    ElseIf f = "Replace".ToUpper Then

                        Dim s1 As String
                        Dim s2 As String

                        ' Replace takes "old:new" from the argument: "Replace:a-b:-:+" gives
                        ' "a+b".
                        s1 = strFuncion
                        s2 = VCad(s1, ":")
                        Resultado = RespTextoBase.Replace(s2, s1)

                    ElseIf f = "SepDec".ToUpper Then

                        ' Converts a dot decimal point to the system separator.
                        Resultado = RespTextoBase.Replace(".", SYS_SeparadorDecimal)
                    Else
                        Resultado = ""
                    End If

                    ' Replaces every identical copy of the operation with its result, so repeated
                    ' operations cost one step.
                    Texto = Texto.Replace(CadenaInicio & Operacion & CadenaFinal, Resultado)

                Else
                    ' An operation with no function name ends processing and stays in the text, as
                    ' do any operations after it.
                    Exit Do
                End If

            End If

            ' Guards against an operation that never leaves the text, such as one whose result
            ' contains the same operation again.
            If NumeroRecomposiciones >= 2000 Then
                Throw New Exception("Alcanzadas 2000 iteraciones reemplazando operaciones: " & Texto)
            End If

        Loop


        Return Texto


    End Function

#Region "Namespace FECHAS"

    ''' <summary>
    ''' Date helpers: parsing free-form date text, filling date placeholders, day-of-year, week and
    ''' quarter numbers, weekday letters and date differences. The es-ES culture and calendar used
    ''' for week numbers are created on first use and cached in shared fields.
    ''' </summary>
    Public Class Fecha

        ''' <summary>
        ''' Replaces each "{{Now::format}}" with the current time in that format, e.g.
        ''' "{{Now::yyyy}}" with the current year. Blank text is returned unchanged, and at most 100
        ''' placeholders are processed.
        ''' </summary>
        Shared Function ReemplazaFechaActualEnTexto(texto As String, Optional ByVal prefijo As String = "{{Now::", Optional ByVal sufijo As String = "}}") As String

            Dim i As Integer

            If Not String.IsNullOrWhiteSpace(texto) Then
                Do While InStr(texto, prefijo, vbTextCompare) > 0
                    i = i + 1
                    If i > 100 Then Exit Do

                    Dim formato As String = texto.STR_TextoEntreTexto(prefijo, sufijo)
                    Dim textoFecha As String = Format(Now, formato)

                    texto = texto.Replace(prefijo & formato & sufijo, textoFecha)

                Loop

            End If

            Return texto

        End Function


        ''' <summary>
        ''' Turns what a user typed into a date formatted with formato, or "" when no date can be
        ''' built; "." and "H" mean today. The text is normalised to day/month/year, month names are
        ''' recognised by their first Spanish letters, and a missing or unreadable year becomes the
        ''' current one. As fallbacks, a bare number is a day of the current month and a weekday
        ''' letter means the next such weekday.
        ''' </summary>
        Shared Function ValidarFecha(textoFecha As String, Optional formato As String = "d", Optional ForzarEjercicioActual As Boolean = False) As String

            If String.IsNullOrWhiteSpace(textoFecha) Then Return ""

            Dim RespFecha As String
            Dim dia As String
            Dim Mes As String
            Dim Ano As String

            RespFecha = textoFecha.Trim.ToUpper

            If RespFecha = "." OrElse RespFecha.ToUpper = "H" Then
                Return Format(Date.Today, formato)
            End If


            ' Separators are unified before splitting: repeated spaces collapse, " DE " becomes
            ' "/", dots and dashes become "/", and spaces act as separators when there is no
            ' slash. "15 de marzo de 2024" becomes "15/MARZO/2024".
            Do While InStr(RespFecha, "  ", vbTextCompare) > 0
                RespFecha = RespFecha.Replace("  ", " ")
            Loop

            RespFecha = RespFecha.Replace("D E", "DE")
            RespFecha = RespFecha.Replace(" DE ", "/")
            RespFecha = RespFecha.Replace(".", "/")
            RespFecha = RespFecha.Replace("-", "/")
            If InStr(RespFecha, "/", vbTextCompare) = 0 Then RespFecha = RespFecha.Replace(" ", "/")
            If InStr(RespFecha, "/", vbTextCompare) = 0 Then RespFecha = RespFecha.Replace(" ", "/")
            RespFecha = RespFecha.Replace(" ", "")

            ' Collapses empty fields and drops a leading slash so the first token is the day.
            Do While InStr(RespFecha, "//", vbTextCompare) > 0
                RespFecha = RespFecha.Replace("//", "/")
            Loop

            If RespFecha <> "" Then
                If RespFecha.Substring(0, 1) = "/" Then
                    RespFecha = RespFecha.Substring(1)
                End If
            End If

            Ano = RespFecha
            dia = VCad(Ano, "/")

            ' A letter O typed in place of a zero is read as 0 in the day; the year gets the same
            ' treatment below.
            dia = dia.Replace("O", "0")

            ' When the first token is not a day number below 32, only its last two characters are
            ' kept as the day and the text is rebuilt.
            If IsNumeric(dia) AndAlso dia.A_Integer < 32 Then
                'ok
            Else
                If dia <> "" Then
                    If dia.Length > 2 Then
                        dia = dia.Substring(dia.Length - 2)
                    End If
                End If
                RespFecha = dia & "/" & Ano
            End If

            Ano = RespFecha
            dia = VCad(Ano, "/")
            Mes = VCad(Ano, "/")


            ' Any month token containing a Spanish abbreviation is replaced by the full name, also
            ' accepting a zero typed for the letter O. Numeric months pass unchanged, so "15/3/24"
            ' stays day 15, month 3, year 24.
            If InStr(Mes, "ENE", vbTextCompare) > 0 Then
                Mes = "Enero"
            ElseIf InStr(Mes, "FEB", vbTextCompare) > 0 Then
                Mes = "Febrero"
            ElseIf InStr(Mes, "MAR", vbTextCompare) > 0 Then
                Mes = "Marzo"
            ElseIf InStr(Mes, "ABR", vbTextCompare) > 0 Then
                Mes = "Abril"
            ElseIf InStr(Mes, "MAY", vbTextCompare) > 0 Then
                Mes = "Mayo"
            ElseIf InStr(Mes, "JUN", vbTextCompare) > 0 Then
                Mes = "Junio"
            ElseIf InStr(Mes, "JUL", vbTextCompare) > 0 Then
                Mes = "Julio"
            ElseIf InStr(Mes, "AGO", vbTextCompare) > 0 Or InStr(Mes, "AG0", vbTextCompare) > 0 Then
                Mes = "Agosto"
            ElseIf InStr(Mes, "SEP", vbTextCompare) > 0 Then
                Mes = "Septiembre"
            ElseIf InStr(Mes, "OCT", vbTextCompare) > 0 Or InStr(Mes, "0CT", vbTextCompare) > 0 Then
                Mes = "Octubre"
            ElseIf InStr(Mes, "NOV", vbTextCompare) > 0 Or InStr(Mes, "N0V", vbTextCompare) > 0 Then
                Mes = "Noviembre"
            ElseIf InStr(Mes, "DIC", vbTextCompare) > 0 Then
                Mes = "Diciembre"
            End If

            ' Years longer than four characters are cut to four, and three-character years to two.
            ' A non-numeric year that reading O as 0 does not fix becomes the current year, as
            ' does a missing one.
            If Ano <> "" Then
                If Ano.Length > 4 Then
                    Ano = Ano.Substring(0, 4)
                End If
                If Ano.Length = 3 Then
                    Ano = Ano.Substring(0, 2)
                End If

                If Not IsNumeric(Ano) Then
                    If InStr(Ano, "O", vbTextCompare) > 0 Then
                        Ano = Ano.Replace("O", "0")
                    End If
                    If IsNumeric(Ano) Then
                        If Ano.A_Integer - System.DateTime.Today.Year > 3 Then
                        End If
                    Else
                        Ano = Now.Year.ToString
                    End If
                End If
            Else
                Ano = Now.Year.ToString
            End If

            ' Forces the current year regardless of what was typed.
            If ForzarEjercicioActual Then
                Ano = Format(Now, "yyyy")
            End If

            RespFecha = dia & "/" & Mes & "/" & Ano

            ' When the assembled text fails as a date, a purely numeric input is read as a day of
            ' the current month and year, so "7" means day 7 of this month.
            If Not IsDate(RespFecha) Then
                RespFecha = textoFecha.Trim.ToUpper
                'Texto de fecha. Dos casos: puro número
                If IsNumeric(RespFecha) Then
                    RespFecha = CInt(RespFecha).ToString & "/" & Format(Now, "MM/yyyy")
                    If IsDate(RespFecha) Then
                        'correcto
                    Else
                        'no es correcto
                    End If
                Else
                    If RespFecha <> "" AndAlso Not RespFecha.Length < 1 Then
                        Dim Resto As Integer
                        ' DiaSemanaNumero counts Monday as 1, so 7 minus today plus the target
                        ' day, less 7 when above 7, gives the days to the next such weekday, from
                        ' 1 to 7. On a Wednesday, "V" gives 4 + 5 = 9, hence 2 days ahead, and "X"
                        ' gives 7, a week ahead.
                        Resto = DiaSemanaNumero(Now)
                        Resto = 7 - Resto
                        Select Case RespFecha.Substring(0, 1).ToUpper
                            Case "H"
                                'no cambia nada
                            Case "L"
                                Resto = Resto + 1
                            Case "M"
                                ' M alone means Tuesday; MI, like X, means Wednesday.
                                If RespFecha.Length > 1 AndAlso RespFecha.Substring(0, 2) = "MI" Then
                                    Resto = Resto + 3
                                Else
                                    Resto = Resto + 2
                                End If
                            Case "X"
                                Resto = Resto + 3
                            Case "J"
                                Resto = Resto + 4
                            Case "V"
                                Resto = Resto + 5
                            Case "S"
                                Resto = Resto + 6
                            Case "D"
                                Resto = Resto + 7
                        End Select
                        If Resto > 7 Then Resto = Resto - 7

                        RespFecha = Format(DateAdd(DateInterval.Day, Resto, System.DateTime.Today), "d")

                    End If
                End If
            End If

            ' The result is reformatted through CDate with formato, whose default "d" is the short
            ' date pattern.
            If IsDate(RespFecha) Then
                Return Format(CDate(RespFecha), formato)
            Else
                Return ""
            End If

        End Function

        ''' <summary>
        ''' True when the hour, minute or second is non-zero. Milliseconds are ignored, so
        ''' 00:00:00.500 counts as having no time.
        ''' </summary>
        Shared Function TieneHora(fecha As DateTime) As Boolean
            If fecha.Second <> 0 Then
                Return True
            ElseIf fecha.Minute <> 0 Then
                Return True
            ElseIf fecha.Hour <> 0 Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Fills "{Variable}" with the short date of Fecha and each "{Variable:format}" with sFecha
        ''' in that format, so the "SQL", "JUL" and "Culture=" forms work too. With Variable F,
        ''' "{F:yyyy}-{F:MM}" becomes the year and month of Fecha.
        ''' </summary>
        Public Shared Function ReemplazarVariableFecha(Texto As String, Variable As String, Fecha As Date, Optional CadenaInicio As String = "{", Optional CadenaFinal As String = "}", Optional SeparadorFormato As String = ":") As String

            Dim Cadena As String
            Dim Formato As String
            Dim RespFecha As String
            Dim n As Integer

            Try

                Texto = Texto.Replace(CadenaInicio & Variable & CadenaFinal, sFecha(Fecha, "d"))
                n = 0
                ' The loop has no exit except the counter, so it runs 1000 passes, each filling
                ' one distinct format. An exception leaves Texto with the replacements made before
                ' it.
                Do
                    n = n + 1
                    If n > 1000 Then
                        Exit Do
                    End If
                    Cadena = CadenaInicio & Variable & SeparadorFormato
                    If InStr(Texto, Cadena, vbTextCompare) > 0 Then
                        Formato = Texto.STR_TextoEntreTexto(Cadena, CadenaFinal)
                        RespFecha = sFecha(Fecha, Formato)
                        Texto = Texto.Replace(Cadena & Formato & CadenaFinal, RespFecha)
                    End If
                Loop
            Catch ex As Exception

            End Try

            Return Texto

        End Function

        ''' <summary>
        ''' Funcion para componer texto de Fecha segun formatos estandares o formatos definidos por el usuario
        ''' </summary>
        ''' <param name="Fecha">La fecha en Date</param>
        ''' <param name="FormatoFecha">Puede que le llegue un formato estandar o unos definidos 
        ''' por <a href="http://msdn.microsoft.com/es-es/library/8kb3ddd4.aspx">Microsoft</a>. 
        ''' Si no se pone nada ----> formato general dd/mm/yyyy
        ''' Además se permite los siguientes formatos estándares para formatear fechas: 
        ''' Siendo SQL, SQLH = para almacenar una fecha en formato de fecha standard en SQL y Access
        '''  SQLH = SQL_H =SQL_CH = Sml la hora final del día: 23:59:59.999!   
        ''' 08/01/2014 JUL = se obtiene el día Juliano
        ''' </param>
        ''' <param name="Cultura">Obtener el texto de la fecha con respecto a una cultura. P.EJ. NEUTRAL es en Inglés que no lleva  
        ''' ninguna etiqueta para denotar la zona. Puede ponerse libremente</param>
        ''' <remarks>
        '''<example>
        ''' <code>
        ''' Dim Texto As String
        ''' Texto = sFecha(Now, "yyyy_MM_dd")
        ''' Texto = sFecha(Now, "", "NEUTRAL")
        ''' </code>
        '''</example>
        ''' </remarks>
        Public Shared Function sFecha(Fecha As DateTime, FormatoFecha As String, Optional Cultura As String = "", Optional tipoConexion As __DB.TiposConexion = __DB.TiposConexion.SQL) As String

            ' "Culture=" inside the format splits it into a pattern and a culture name: "dd MMMM
            ' Culture=fr-FR" formats with "dd MMMM" in French. VCad returns the pattern and leaves
            ' the culture name in Cultura.
            If InStr(FormatoFecha, "Culture=", vbTextCompare) > 0 Then
                Cultura = FormatoFecha
                FormatoFecha = VCad(Cultura, "Culture=").TrimEnd
            End If


            ' SQL, SQLH/SQL_H/SQL_CH and JUL return before any culture is applied. The SQL forms
            ' delegate to __DB.__SQL.__A_Fecha, where True means the time is included.
            Select Case FormatoFecha.ToUpper
                Case "SQL"
                    Return __DB.__SQL.__A_Fecha(Fecha, False, tipoConexion)
                Case "SQLH", "SQL_H", "SQL_CH"
                    Return __DB.__SQL.__A_Fecha(Fecha, True, tipoConexion)
                Case "JUL"
                    Return DiaJuliano_s(Fecha)
            End Select


            ' An empty pattern uses DateTime's general format for the chosen culture.
            If Cultura = "" Then
                If FormatoFecha = "" Then
                    Return Fecha.ToString
                Else
                    Return Fecha.ToString(FormatoFecha)
                End If
            Else

                Dim CInf As System.IFormatProvider

                ' INVARIANT selects the invariant culture; any other name goes to
                ' CreateSpecificCulture, which throws for unknown names.
                If Cultura.ToUpper = "INVARIANT" Then
                    CInf = System.Globalization.CultureInfo.InvariantCulture
                Else
                    CInf = System.Globalization.CultureInfo.CreateSpecificCulture(Cultura)
                End If

                If FormatoFecha = "" Then
                    Return Fecha.ToString(CInf)
                Else
                    Return Fecha.ToString(FormatoFecha, CInf)
                End If

            End If


        End Function

        ''' <summary>
        ''' Dice a que día juliano del año corresponde la fecha dada
        ''' 01/01 = 1
        ''' 31/07 = 212 en un año no bisiesto
        ''' </summary>
        Shared Function DiaJuliano(fecha As Date) As Integer
            ' Day of the year, counted from 1 January of the same year plus one: 31 July of a
            ' non-leap year is 211 days after 1 January, so 212. "01/01/yyyy" reads as 1 January
            ' whether the culture puts the day or the month first. Any error gives 0.
            Try
                Dim dias = DateDiff(DateInterval.DayOfYear, DateValue("01/01/" & Format(fecha, "yyyy")), fecha, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1)
                Return CInt(dias + 1)
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Devuelve el dia juliano en texto con 3 cifras
        ''' </summary>
        Shared Function DiaJuliano_s(fecha As Date) As String
            ' Pads to three digits, so day 5 gives "005".
            Return Format(DiaJuliano(fecha), "000")
        End Function


        ''' <summary>
        ''' Establece una cultura que se usará para hallar la semana
        ''' </summary>
        Shared ReadOnly Property Cultura_ES As System.Globalization.CultureInfo
            Get
                ' Created on first access and reused, so every week computation shares one culture
                ' object; Calendario_ES is cached from it the same way.
                If _cultura_ES Is Nothing Then
                    _cultura_ES = New System.Globalization.CultureInfo("es-ES")
                End If
                Return _cultura_ES
            End Get
        End Property

        Shared _cultura_ES As System.Globalization.CultureInfo

        Shared ReadOnly Property Calendario_ES As System.Globalization.Calendar
            Get
                If _calendario_ES Is Nothing Then
                    _calendario_ES = Cultura_ES.Calendar
                End If
                Return _calendario_ES
            End Get
        End Property

        Shared _calendario_ES As System.Globalization.Calendar

        Shared Function Semana(fecha As Date) As Integer

            Try

                Dim reglaSemanaAnual = Cultura_ES.DateTimeFormat.CalendarWeekRule
                ' Uses the week rule and first weekday defined by the es-ES culture; any error
                ' gives 0.
                Return Calendario_ES.GetWeekOfYear(fecha, reglaSemanaAnual, Cultura_ES.DateTimeFormat.FirstDayOfWeek)

            Catch ex As Exception

            End Try

            Return 0

        End Function

        ''' <returns>Trimestre de la fecha, de 1 a 4</returns>
        Shared Function Trimestre(fecha As Date) As Integer
            ' Quarter from the month: May gives 2, and months 10 to 12 fall to the Else branch,
            ' giving 4.
            Select Case CInt(Format(fecha, "MM"))
                Case 1, 2, 3
                    Return 1
                Case 4, 5, 6
                    Return 2
                Case 7, 8, 9
                    Return 3
                Case Else
                    Return 4
            End Select

        End Function

        ''' <summary>
        ''' Each label is chosen on every read from Sistema.Idioma.EsIngles, so a language change
        ''' shows immediately.
        ''' </summary>
        Class Idioma
            Public Shared ReadOnly Property __Semana As String
                Get
                    If Sistema.Idioma.EsIngles Then
                        Return "Week"
                    Else
                        Return "Semana"
                    End If
                End Get
            End Property

            Public Shared ReadOnly Property __Dia As String
                Get
                    If Sistema.Idioma.EsIngles Then
                        Return "Day"
                    Else
                        Return "Día"
                    End If
                End Get
            End Property

            Public Shared ReadOnly Property __Mes As String
                Get
                    If Sistema.Idioma.EsIngles Then
                        Return "Month"
                    Else
                        Return "Mes"
                    End If
                End Get
            End Property

            Public Shared ReadOnly Property __Ano As String
                Get
                    If Sistema.Idioma.EsIngles Then
                        Return "Year"
                    Else
                        Return "Año"
                    End If
                End Get
            End Property

            Public Shared ReadOnly Property __DiaJuliano As String
                Get
                    If Sistema.Idioma.EsIngles Then
                        Return "Julian day"
                    Else
                        Return "Día juliano"
                    End If
                End Get
            End Property

        End Class

        Shared Function DiaSemanaLetra(fecha As DateTime) As String
            Try
                Dim r As String
                ' The weekday name comes from the current culture. Spanish and English names map
                ' to single letters, with X for Wednesday so it differs from M for Tuesday; these
                ' are the letters ValidarFecha accepts. Names in other languages give their first
                ' letter upper-cased.
                r = Format(fecha, "dddd")
                If r <> "" Then
                    Select Case r.ToUpper
                        Case "LUNES", "MONDAY"
                            r = "L"
                        Case "MARTES", "TUESDAY"
                            r = "M"
                        Case "MIÉRCOLES", "WEDNESDAY"
                            r = "X"
                        Case "JUEVES", "THURSDAY"
                            r = "J"
                        Case "VIERNES", "FRIDAY"
                            r = "V"
                        Case "SÁBADO", "SATURDAY"
                            r = "S"
                        Case "DOMINGO", "SUNDAY"
                            r = "D"
                        Case Else
                            If r <> "" Then r = r.Substring(0, 1).ToUpper
                    End Select
                End If
                Return r
            Catch ex As Exception
                Return ""
            End Try

        End Function

        Shared Function DiaSemanaNumero(fecha As DateTime) As Integer
            Try
                ' Monday is 1 and Sunday is 7; the Nothing returned on error converts to 0.
                Return Weekday(fecha, Microsoft.VisualBasic.FirstDayOfWeek.Monday)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Shared Function Diferencia_Date(fechaIni As DateTime, fechaFin As DateTime) As DateTime
            Try
                ' Turns the day difference into a date on the OLE Automation scale, whose day 0 is
                ' 30 December 1899, so a difference of 1.5 days gives 31 December 1899 at 12:00.
                Dim n As Double = Diferencia_Double(fechaIni, fechaFin)
                Return DateTime.FromOADate(n)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Shared Function Diferencia_Double(fechaIni As DateTime, fechaFin As DateTime) As Double
            Try
                ' Difference in days as a fraction, using OLE Automation date values: 06:00 to
                ' 18:00 on the same day gives 0.5. The result is negative when fechaFin is
                ' earlier.
                Return fechaFin.ToOADate - fechaIni.ToOADate
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' This and the following helpers express the same day difference in other units through
        ''' TimeSpan: 0.5 days gives 0.5 here, and 12 hours, 720 minutes, 43200 seconds or 43200000
        ''' milliseconds below.
        ''' </summary>
        Shared Function Diferencia_Dias(fechaIni As DateTime, fechaFin As DateTime) As Double
            Try
                Dim n As Double
                n = Diferencia_Double(fechaIni, fechaFin)
                Dim diferencia As TimeSpan = TimeSpan.FromDays(n)
                Return diferencia.TotalDays
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Seconds of the same difference; 0.5 days gives 43200.
        ''' </summary>
        Shared Function Diferencia_Segundos(fechaIni As DateTime, fechaFin As DateTime) As Double
            Try
                Dim n As Double
                n = Diferencia_Double(fechaIni, fechaFin)
                Dim diferencia As TimeSpan = TimeSpan.FromDays(n)
                Return diferencia.TotalSeconds
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Hours of the same difference; 0.5 days gives 12.
        ''' </summary>
        Shared Function Diferencia_Horas(fechaIni As DateTime, fechaFin As DateTime) As Double
            Try
                Dim n As Double
                n = Diferencia_Double(fechaIni, fechaFin)
                Dim diferencia As TimeSpan = TimeSpan.FromDays(n)
                Return diferencia.TotalHours
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Minutes of the same difference; 0.5 days gives 720.
        ''' </summary>
        Shared Function Diferencia_Minutos(fechaIni As DateTime, fechaFin As DateTime) As Double
            Try
                Dim n As Double
                n = Diferencia_Double(fechaIni, fechaFin)
                Dim diferencia As TimeSpan = TimeSpan.FromDays(n)
                Return diferencia.TotalMinutes
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Milliseconds of the same difference; 0.5 days gives 43200000.
        ''' </summary>
        Shared Function Diferencia_Milisegundos(fechaIni As DateTime, fechaFin As DateTime) As Double
            Try
                Dim n As Double
                n = Diferencia_Double(fechaIni, fechaFin)
                Dim diferencia As TimeSpan = TimeSpan.FromDays(n)
                Return diferencia.TotalMilliseconds
            Catch ex As Exception
                Return 0
            End Try
        End Function

    End Class

#End Region


    Public Class XML

        ''' <summary>
        ''' Parses XML text into a DataSet with DTD processing set to ignore and no XmlResolver, so
        ''' no external resource is fetched; "" gives Nothing. DataSet.ReadXml infers tables and
        ''' columns or reads them from an inline schema.
        ''' </summary>
        Shared Function A_DataSet(textoXML As String) As DataSet

            If textoXML = "" Then Return Nothing
            Dim RespDS As New DataSet()

            Dim xmlSR As New IO.StringReader(textoXML)
            Dim ajustes As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Ignore, .XmlResolver = Nothing}
            RespDS.ReadXml(System.Xml.XmlReader.Create(xmlSR, ajustes))

            Return RespDS

        End Function

        ''' <summary>
        ''' DataTable.ReadXml needs the table schema inside the XML. A_TextoXML includes it by
        ''' default, so text written by it can be read back here.
        ''' </summary>
        Shared Function A_DataTable(textoXML As String) As DataTable

            If textoXML = "" Then Return Nothing
            Dim RespDT As New DataTable

            Dim xmlSR As New IO.StringReader(textoXML)
            Dim ajustes As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Ignore, .XmlResolver = Nothing}

            RespDT.ReadXml(System.Xml.XmlReader.Create(xmlSR, ajustes))

            Return RespDT

        End Function

        ''' <summary>
        ''' WriteSchema puts the schema before the data so types and the table name survive a round
        ''' trip; without it only the data is written. Nothing gives "".
        ''' </summary>
        Shared Function A_TextoXML(DT As DataTable, Optional incluirSchema As Boolean = True) As String

            If DT Is Nothing Then Return ""

            Dim Sw As New IO.StringWriter
            If incluirSchema Then
                DT.WriteXml(Sw, Data.XmlWriteMode.WriteSchema)
            Else
                DT.WriteXml(Sw)
            End If

            Return Sw.ToString

        End Function

        Shared Function A_TextoXML(DS As DataSet, Optional incluirSchema As Boolean = True) As String

            If DS Is Nothing Then Return ""

            Dim Sw As New IO.StringWriter
            If incluirSchema Then
                DS.WriteXml(Sw, Data.XmlWriteMode.WriteSchema)
            Else
                DS.WriteXml(Sw)
            End If

            Return Sw.ToString

        End Function


    End Class


#Region "Namespace Cifrado"

    ''' <summary>
    ''' Reversible character-shifting codes for text, plus a file routine that streams data through
    ''' DES.
    ''' </summary>
    Public Class __Cifrado

        ''' <summary>
        ''' Generacion de codigos de texto con una clave numerica poco predecible.
        ''' </summary>
        Public Shared Function __CifrarTexto(Texto As String, ClaveN As Integer) As String

            ' The output is "s", then the shifted characters, then "Tr"; __DescifrarTexto strips
            ' these three characters.
            Dim RespTexto As String = "s"
            Dim Pasos = -2


            For n = 0 To Texto.Length - 1

                ' Pasos alternates +2 and -2, so the key alternates between ClaveN+2 and ClaveN.
                ' With key 10, "AB" becomes codes 65+12 and 66+10, i.e. "sMLTr".
                Pasos = 0 - Pasos
                ClaveN = ClaveN + Pasos

                Dim Cod = Asc(Texto.Chars(n)) + ClaveN
                Dim c = ChrW(Cod)

                RespTexto += c
            Next

            RespTexto += "Tr"

            Return RespTexto
        End Function

        ''' <summary>
        ''' Funcion que recibe un codigo y lo descifra con la clave numerica usada al cifrarlo
        ''' </summary>
        Public Shared Function __DescifrarTexto(Texto As String, ClaveN As Integer) As String

            Dim RespTexto As String
            Dim Pasos As Integer

            ' Anything of three characters or fewer cannot hold a body and gives "".
            If Texto <> "" Then
                If Texto.Length > 3 Then
                Else
                    Return ""
                End If
            Else
                Return ""
            End If

            ' Removes the leading "s" and trailing "Tr", then subtracts the same alternating key
            ' sequence. The ClaveN that encoded the text restores it, so "sMLTr" with 10 gives
            ' "AB".
            Texto = Texto.Substring(1)
            Texto = Texto.Substring(0, Texto.Length - 2)
            RespTexto = ""

            Pasos = -2


            For n = 0 To Texto.Length - 1

                Pasos = 0 - Pasos
                ClaveN = ClaveN + Pasos

                Dim Cod = Asc(Texto.Chars(n)) - ClaveN
                Dim c = ChrW(Cod)
                RespTexto += c
            Next

            Return RespTexto

        End Function

        ''' <summary>
        ''' Funcion que encripta una frase en modo 1 
        ''' </summary>
        Shared Function __Encriptar(Mensaje As String, Optional ClaveEncriptacion As Integer = 0) As String

            Dim AcumuladorClave As Integer
            Dim IteradorClave As Integer
            Dim TextoClave As String

            ' A zero key is replaced by the current second, so each call may use a different key;
            ' the key used is stored inside the result.
            If ClaveEncriptacion = 0 Then
                ClaveEncriptacion = CInt(Format(Now, "ss"))
            End If

            ' The key is reduced to one digit by repeated digit sums: 47 gives 11, then 2. Results
            ' outside 2 to 9 (0, 1 or negatives) are replaced by 2.
            Do While ClaveEncriptacion > 9
                AcumuladorClave = 0
                TextoClave = ClaveEncriptacion.ToString
                Do While TextoClave <> ""
                    Dim Temp = TextoClave.Substring(0, 1)
                    IteradorClave = CInt(Temp)
                    TextoClave = TextoClave.Substring(1)
                    AcumuladorClave = AcumuladorClave + IteradorClave
                Loop
                ClaveEncriptacion = AcumuladorClave
            Loop
            AcumuladorClave = ClaveEncriptacion

            If AcumuladorClave < 2 Or AcumuladorClave > 9 Then
                AcumuladorClave = 2
            End If

            ' The same code page 28591 encoding is used here and in __DesEncriptar, so bytes
            ' shifted mod 256 are read back through the same mapping.
            Dim ASCII As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
            Dim ToByteArray As Byte()
            Dim FromByteArray As String

            ToByteArray = ASCII.GetBytes(Mensaje)

            For n = 0 To ToByteArray.GetUpperBound(0)
                ToByteArray(n) = CByte((ToByteArray(n) + AcumuladorClave) Mod 256)
            Next

            FromByteArray = ASCII.GetString(ToByteArray)

            ' Layout: the 12-character marker "###STR.CRYP.", 8 date digits, the shifted body, the
            ' one-digit key, 6 time digits and "###". __DesEncriptar relies on these fixed widths.
            Return "###STR.CRYP." & Format(Now, "yyyyMMdd") & FromByteArray & AcumuladorClave.ToString & Format(Now, "HHmmss") & "###"

        End Function

        ''' <summary>
        ''' Desencriptado de una frase en modo 1 a partir de un mensaje previamente encriptado en ese modo
        ''' </summary>
        Shared Function __DesEncriptar(FraseEncriptada As String, ClaveEncriptacionM1 As String) As String

            Dim AcumuladorClave As Integer

            ' The text is returned unchanged unless the second argument equals a fixed literal. It
            ' is also returned unchanged when it is shorter than 30 characters or lacks the
            ' marker.
            If ClaveEncriptacionM1 <> "<CLAVE_DESENCRIPTADO>" Then
                Return FraseEncriptada
            End If

            If FraseEncriptada <> "" Then
                If FraseEncriptada.Length > 29 Then
                    If FraseEncriptada.Substring(0, 12) = "###STR.CRYP." Then
                    Else
                        Return FraseEncriptada
                    End If
                Else
                    Return FraseEncriptada
                End If
            Else
                Return FraseEncriptada
            End If

            ' Drops the 6 time digits and "###", leaving the key digit as the last character. The
            ' body starts after the 12 marker and 8 date characters, at index 20, and the key
            ' digit is then cut off. A 30-character input holds an empty body.
            FraseEncriptada = FraseEncriptada.Substring(0, FraseEncriptada.Length - 9)
            Dim Temp = FraseEncriptada.Substring(FraseEncriptada.Length - 1)
            If IsNumeric(Temp) Then
                AcumuladorClave = CInt(Temp)
            Else
                Return FraseEncriptada
            End If


            Dim Frase = FraseEncriptada.Substring(20)

            Frase = Frase.Substring(0, Frase.Length - 1)

            Dim ASCII As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
            Dim ToByteArray As Byte()
            Dim FromByteArray As String


            ToByteArray = ASCII.GetBytes(Frase)

            For n = 0 To ToByteArray.GetUpperBound(0)
                ' Adding 256 before Mod keeps the byte non-negative when the shift wraps below 0.
                ToByteArray(n) = CByte((ToByteArray(n) - AcumuladorClave + 256) Mod 256)
            Next

            FromByteArray = ASCII.GetString(ToByteArray)

            Return FromByteArray

        End Function

        ''' <summary>
        ''' Encrypts the file inName into outName with DES using the given key and IV, reading
        ''' 4096-byte chunks and writing progress to the console. outName is truncated first.
        ''' Closing the CryptoStream writes the final padded block before the Finally block closes
        ''' both files.
        ''' </summary>
        Private Shared Sub __EncriptarOriginal(inName As String, outName As String, desKey As Byte(), desIV As Byte())
            'Create the file streams to handle the input and output files.
            Dim fin = New IO.FileStream(inName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim fout As IO.FileStream = Nothing
            Try
            fout = New IO.FileStream(outName, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            fout.SetLength(0)
            'Create variables to help with read and write.
            'This is intermediate storage for the encryption.
            Dim bin As [Byte]() = New [Byte](4096) {}
            'This is the total number of bytes written.
            Dim rdlen As Long = 0
            'This is the total length of the input file.
            Dim totlen As Long = fin.Length
            'This is the number of bytes to be written at a time.
            Dim len As Integer

            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim encStream = New System.Security.Cryptography.CryptoStream(fout, des.CreateEncryptor(desKey, desIV), System.Security.Cryptography.CryptoStreamMode.Write)

            Console.WriteLine("Encrypting...")

            'Read from the input file, then encrypt and write to the output file.

            While rdlen < totlen
                'Read from the input file
                len = fin.Read(bin, 0, 4096)
                'Write the encrypted block to the output file
                encStream.Write(bin, 0, len)
                'Update the total number of bytes written so far
                rdlen = System.Convert.ToInt32(rdlen + len / des.BlockSize * des.BlockSize)

                Console.WriteLine("Processed {0} bytes, {1} bytes total", len, rdlen)
            End While


            'You must close the write stream before the input stream.
            encStream.Close()
            Finally
                If fout IsNot Nothing Then fout.Close()
                fin.Close()
            End Try
        End Sub

    End Class


    ''' <summary>
    ''' EAN check digits, plus EAN-8, EAN-13 and add-on codes rendered as text whose character codes
    ''' carry the digits.
    ''' </summary>
    Public Class __CodigosBarras

#Region "EAN"

        ''' <summary>
        ''' EAN check digit: digits are weighted 3 and 1 alternately from the right, starting with 3
        ''' on the rightmost, and the result tops the sum up to a multiple of 10. "123456789012"
        ''' sums to 92, giving 8. Codes shorter than longitud (at least 12 when longitud is 0) are
        ''' first left-padded with zeros.
        ''' </summary>
        Shared Function __DigitoEan(codigo As String, Optional longitud As Integer = 0) As String

            Dim resp As String

            Try

                Dim longi As Integer
                Dim poseanbase As String = codigo
                Dim longCadena As String
                Dim suma As Integer

                If longitud = 0 Then
                    longi = Len(codigo)
                    If longi < 12 Then longi = 12
                Else
                    longi = longitud
                End If

                If Len(poseanbase) < longi Then
                    longCadena = StrDup(longi, "0")
                    ' Padding goes through CLng, so a non-numeric code raises an exception, which
                    ' the Catch turns into a message box and "".
                    poseanbase = Format(CLng(codigo), longCadena)
                End If
                suma = 0
                For n = 1 To longi
                    Dim digit As Integer = CInt(poseanbase.Substring(longi - n, 1))
                    Select Case n + 1
                        Case 2, 4, 6, 8, 10, 12, 14, 16, 18, 20, 22, 24, 26, 28, 30
                            digit = digit * 3
                    End Select
                    suma = suma + digit
                Next
                ' A sum that is already a multiple of 10 gives 0; otherwise the result is the
                ' distance to the next multiple, so 92 to 100 gives 8.
                If suma / 10 <> Int(suma / 10) Then
                    resp = Format((Int(suma / 10) + 1) * 10 - suma, "0")
                Else
                    resp = "0"
                End If

            Catch ex As Exception
                MsgBox("Error calculando dígito control " & codigo & vbCrLf & ex.ToString)
                resp = ""
            End Try

            Return resp

        End Function


        ''' <summary>
        ''' Realiza la codificacion en EAN 8 de un codigo de 7 digitos adicionando el digito de control. AÑADIR add-on "" default
        ''' </summary>
        Shared Function __Ean8_T(Cadena As String, Optional Adicional As String = "") As String

            ' Expects exactly 7 digits, appends the check digit and encodes all 8. The first four
            ' digits become capitals counted from A and the last four lower-case letters from a,
            ' delimited by ":", "*" and "+". "1234567" has check digit 0 and gives ":BCDE*fgha+".
            Dim control As Integer
            Dim n As Integer
            Dim Respuesta As String
            Dim DigitoControl As String
            Try

                If Len(Cadena) <> 7 Then
                    Return ""
                End If

                ' After a complete For loop n is 8. A non-digit sets n to 0 and exits, so n <> 8
                ' marks invalid input.
                For n = 1 To 7
                    If Asc(Mid(Cadena, n, 1)) < 48 Or Asc(Mid(Cadena, n, 1)) > 57 Then
                        n = 0
                        Exit For
                    End If
                Next

                If n <> 8 Then
                    Return ""
                End If

                For n = 7 To 1 Step -2
                    control = control + CInt(Mid(Cadena, n, 1))
                Next
                control = control * 3
                For n = 6 To 1 Step -2
                    control = control + CInt(Mid(Cadena, n, 1))
                Next
                ' The outer Mod 10 maps a remainder of 0 to check digit 0 instead of 10.
                DigitoControl = CStr((10 - (control Mod 10)) Mod 10)
                Cadena = Cadena & DigitoControl

                Respuesta = ":" &
                            Chr(65 + CInt(Mid(Cadena, 1, 1))) _
                                & Chr(65 + CInt(Mid(Cadena, 2, 1))) _
                                & Chr(65 + CInt(Mid(Cadena, 3, 1))) _
                                & Chr(65 + CInt(Mid(Cadena, 4, 1))) _
                                & "*" _
                                & Chr(97 + CInt(Mid(Cadena, 5, 1))) _
                                & Chr(97 + CInt(Mid(Cadena, 6, 1))) _
                                & Chr(97 + CInt(Mid(Cadena, 7, 1))) _
                                & Chr(97 + CInt(Mid(Cadena, 8, 1))) _
                                & "+"

                If Adicional = "" Then
                    Return Respuesta
                Else
                    ' A 2- or 5-digit add-on is appended when given. Any other add-on makes
                    ' __AddOn return "", so it is simply omitted.
                    Return Respuesta & __AddOn(Adicional)
                End If

            Catch ex As Exception
                MsgBox(ex.ToString)
                Return ""
            End Try


        End Function

        Shared Function __Ean13_T(Cadena As String, Optional Adicional As String = "") As String

            ' Same scheme for 12 digits: "123456789012" gets check digit 8 and encodes as
            ' "1CDOFQR*ijabci+". The first digit stays literal; digit 2 uses codes from 65, and
            ' the first digit decides whether digits 3 to 7 use codes from 65 or from 75.
            Dim control As Integer
            Dim n As Integer
            Dim DigitoControl As String
            Dim Respuesta As String

            Try

                If Len(Cadena) <> 12 Then
                    Return ""
                End If
                For n = 1 To 12
                    If Asc(Mid(Cadena, n, 1)) < 48 Or Asc(Mid(Cadena, n, 1)) > 57 Then
                        n = 0
                        Exit For
                    End If
                Next

                If n <> 13 Then Return ""

                For n = 12 To 1 Step -2
                    control = control + CInt(Mid(Cadena, n, 1))
                Next
                control = control * 3
                For n = 11 To 1 Step -2
                    control = control + CInt(Mid(Cadena, n, 1))
                Next
                DigitoControl = CStr((10 - (control Mod 10)) Mod 10)
                Cadena = Cadena & DigitoControl
                Dim Temp As String = ""
                Dim temp2 As Integer
                Respuesta = Cadena.Substring(0, 1) & Chr(65 + CInt(Mid(Cadena, 2, 1)))
                temp2 = CInt(Cadena.Substring(0, 1))
                ' For first digit 1, positions 3 and 5 use codes from 65 and positions 4, 6 and 7
                ' codes from 75. With "1234567890128", this turns 3 into D, 4 into O, 5 into F, 6
                ' into Q and 7 into R.
                For n = 3 To 7
                    Select Case n
                        Case 3
                            If temp2 = 0 OrElse temp2 = 1 OrElse temp2 = 2 OrElse temp2 = 3 Then Temp = "X"
                        Case 4
                            If temp2 = 0 OrElse temp2 = 4 OrElse temp2 = 7 OrElse temp2 = 8 Then Temp = "X"
                        Case 5
                            If temp2 = 0 OrElse temp2 = 1 OrElse temp2 = 4 OrElse temp2 = 5 OrElse temp2 = 9 Then Temp = "X"
                        Case 6
                            If temp2 = 0 OrElse temp2 = 2 OrElse temp2 = 5 OrElse temp2 = 6 OrElse temp2 = 7 Then Temp = "X"
                        Case 7
                            If temp2 = 0 OrElse temp2 = 3 OrElse temp2 = 6 OrElse temp2 = 8 OrElse temp2 = 9 Then Temp = "X"
                    End Select
                    If Temp <> "" Then
                        Respuesta = Respuesta & Chr(65 + CInt(Mid(Cadena, n, 1)))
                    Else
                        Respuesta = Respuesta & Chr(75 + CInt(Mid(Cadena, n, 1)))
                    End If
                    ' Temp is reset so each position decides afresh.
                    Temp = ""
                Next
                Respuesta = Respuesta & "*"
                For n = 8 To 13
                    Respuesta = Respuesta & Chr(97 + CInt(Mid(Cadena, n, 1)))
                Next
                Respuesta = Respuesta & "+"

                If Adicional = "" Then Return Respuesta
                Return Respuesta & __AddOn(Adicional)

            Catch ex As Exception
                MsgBox(ex.ToString)
                Return ""
            End Try

        End Function

        ''' <summary>
        ''' Encodes a 2- or 5-digit supplement; other lengths or non-digits give "". valeur chooses
        ''' the character range for each position. Two digits give 10 plus the number mod 4, so "12"
        ''' gives 10; five digits give (3·(d1+d3+d5) + 9·(d2+d4)) mod 10.
        ''' </summary>
        Private Shared Function __AddOn(chaine As String) As String

            Dim valeur As Integer
            Dim longitud As Integer
            Dim n As Integer
            Dim resp As String
            Dim temp As String = ""

            If Not (Len(chaine) = 2 Or Len(chaine) = 5) Then
                Return ""
            End If

            longitud = Len(chaine)
            For n = 1 To longitud
                If Asc(Mid(chaine, n, 1)) < 48 Or Asc(Mid(chaine, n, 1)) > 57 Then
                    Return ""
                End If
            Next
            valeur = 0
            If Len(chaine) = 2 Then
                valeur = 10 + CInt(chaine Mod 4)
            Else
                For n = 1 To 5 Step 2
                    valeur = valeur + CInt(Mid(chaine, n, 1))
                Next
                valeur = (valeur * 3 + CInt(Mid(chaine, 2, 1)) * 9 + CInt(Mid(chaine, 4, 1)) * 9) Mod 10
            End If
            ' Output starts with "[" and has "\" between digits. "12" becomes "[B\C", with both
            ' positions using codes from 65 because valeur 10 selects them.
            resp = "["
            For n = 1 To Len(chaine)
                Select Case n
                    Case 1
                        If (valeur >= 4 AndAlso valeur <= 9) OrElse valeur = 10 OrElse valeur = 11 Then
                            temp = "X"
                        End If
                    Case 2
                        If valeur = 1 OrElse valeur = 2 OrElse valeur = 3 OrElse
                            valeur = 5 OrElse valeur = 6 OrElse valeur = 9 _
                            OrElse valeur = 10 OrElse valeur = 12 Then
                            temp = "X"
                        End If
                    Case 3
                        If valeur = 0 OrElse valeur = 2 OrElse valeur = 3 OrElse
                            valeur = 6 OrElse valeur = 7 OrElse valeur = 8 Then
                            temp = "X"
                        End If
                    Case 4
                        If valeur = 0 OrElse valeur = 1 OrElse valeur = 3 OrElse
                            valeur = 4 OrElse valeur = 8 OrElse valeur = 9 Then
                            temp = "X"
                        End If
                    Case 5
                        If valeur = 0 OrElse valeur = 1 OrElse valeur = 2 OrElse
                            valeur = 4 OrElse valeur = 5 OrElse valeur = 7 Then
                            temp = "X"
                        End If
                End Select
                If temp = "X" Then
                    temp = ""
                    resp = resp & Chr(65 + CInt(Mid(chaine, n, 1)))
                Else
                    resp = resp & Chr(75 + CInt(Mid(chaine, n, 1)))
                End If
                ' And binds tighter than Or, so the separator follows the first of two digits, or
                ' each of the first four of five.
                If Len(chaine) = 2 And n = 1 Or Len(chaine) = 5 And n < 5 Then resp = resp & "\"
            Next

            Return resp

        End Function

#End Region

    End Class


#Region "Texto a número"

    ''' <summary>
    ''' Spells amounts as words in Spanish, English or French, optionally with currency names.
    ''' Create an instance, set Moneda_ParteEntera and moneda_ParteDecimal, then call
    ''' CantidadEnLetra. The currency name also decides the Spanish gender of un/una and of the
    ''' hundreds.
    ''' </summary>
    Public Class __Numero_A_Texto

        ''' <summary>
        ''' Gender ending for Spanish units and hundreds, "o" or "a", kept in step with
        ''' Moneda_ParteEntera by its setter.
        ''' </summary>
        Private _terminacionUnidad As String = "o"

        Public Property nombreSeparadorDecimalEspanol As String = "coma"

        Property Moneda_ParteEntera() As String
            Get
                Return _moneda_ParteEntera
            End Get
            Set(ByVal value As String)
                ' Derives the gender from the currency name: after upper-casing and dropping a
                ' final "." and then a final "S", a final "A" means feminine. "PESETAS" gives "a"
                ' and "EUROS" gives "o".
                _moneda_ParteEntera = value
                Dim TextoTrabajo As String
                TextoTrabajo = UCase(_moneda_ParteEntera)
                If Len(TextoTrabajo) = 0 Then
                    _terminacionUnidad = "o"
                End If
                If Right(TextoTrabajo, 1) = "." Then
                    TextoTrabajo = Left(TextoTrabajo, Len(TextoTrabajo) - 1)
                End If
                If Len(TextoTrabajo) = 0 Then
                    _terminacionUnidad = "o"
                End If
                If Right(TextoTrabajo, 1) = "S" Then
                    TextoTrabajo = Left(TextoTrabajo, Len(TextoTrabajo) - 1)
                End If
                TextoTrabajo = Right(TextoTrabajo, 1)
                If TextoTrabajo = "A" Then
                    _terminacionUnidad = "a"
                Else
                    _terminacionUnidad = "o"
                End If
            End Set
        End Property
        Private _moneda_ParteEntera As String

        Public Property moneda_ParteDecimal As String

        Public Enum Idiomas
            Espanol = 0
            Ingles = 1
            Frances = 2
        End Enum

        ''' <summary>
        ''' Word table keyed by digit strings and tokens. "." is the decimal word, "sep1" joins tens
        ''' and units, "sep2" follows hundreds, "v" prefixes 21–29, "cc"/"ccs" are hundreds, and
        ''' "mm"/"mms" and "bb"/"bbs" are singular and plural orders. Unknown keys give "".
        ''' masculino forces masculine forms; otherwise in Spanish the currency gender applies to
        ''' "1" and the hundreds.
        ''' </summary>
        Private Function _CogeTexto(ByVal num As String, idioma As Idiomas, masculino As Boolean) As String

            Dim RespTexto As String = ""
            Dim Mas As String = ""

            If masculino Then
                Mas = "os"
            Else
                If _terminacionUnidad = "a" Then Mas = "as" Else Mas = "os"
            End If


            Select Case idioma
                Case Idiomas.Espanol
                    Select Case num
                        Case "."
                            RespTexto = nombreSeparadorDecimalEspanol & " "
                        Case "sep1"
                            RespTexto = " y "
                        Case "sep2"
                            RespTexto = " "
                        Case "0"
                            RespTexto = "cero"
                        Case "1"
                            If masculino Then RespTexto = "un" Else RespTexto = "un" & _terminacionUnidad
                        Case "2" : RespTexto = "dos"
                        Case "3" : RespTexto = "tres"
                        Case "4" : RespTexto = "cuatro"
                        Case "5" : RespTexto = "cinco"
                        Case "6" : RespTexto = "seis"
                        Case "7" : RespTexto = "siete"
                        Case "8" : RespTexto = "ocho"
                        Case "9" : RespTexto = "nueve"
                        Case "10" : RespTexto = "diez"
                        Case "11" : RespTexto = "once"
                        Case "12" : RespTexto = "doce"
                        Case "13" : RespTexto = "trece"
                        Case "14" : RespTexto = "catorce"
                        Case "15" : RespTexto = "quince"
                        Case "16" : RespTexto = "dieciseis"
                        Case "17" : RespTexto = "diecisiete"
                        Case "18" : RespTexto = "dieciocho"
                        Case "19" : RespTexto = "diecinueve"
                        Case "20" : RespTexto = "veinte"
                        Case "30" : RespTexto = "treinta"
                        Case "40" : RespTexto = "cuarenta"
                        Case "50" : RespTexto = "cincuenta"
                        Case "60" : RespTexto = "sesenta"
                        Case "70" : RespTexto = "setenta"
                        Case "80" : RespTexto = "ochenta"
                        Case "90" : RespTexto = "noventa"
                        Case "100" : RespTexto = "cien"
                        Case "200" : RespTexto = "doscient" & Mas
                        Case "300" : RespTexto = "trescient" & Mas
                        Case "400" : RespTexto = "cuatrocient" & Mas
                        Case "500" : RespTexto = "quinient" & Mas
                        Case "600" : RespTexto = "seiscient" & Mas
                        Case "700" : RespTexto = "setecient" & Mas
                        Case "800" : RespTexto = "ochocient" & Mas
                        Case "900" : RespTexto = "novecient" & Mas
                        Case "1000" : RespTexto = "mil"
                        Case "v" : RespTexto = "veinti"
                        Case "cc" : RespTexto = "ciento"
                        Case "ccs" : RespTexto = "cient" & Mas
                        Case "mm" : RespTexto = "millón"
                        Case "mms" : RespTexto = "millones"
                        Case "bb" : RespTexto = "billón"
                        Case "bbs" : RespTexto = "billones"
                    End Select

                Case Idiomas.Ingles
                    Select Case num
                        Case "."
                            RespTexto = "point "
                        Case "sep1"
                            RespTexto = "-"
                        Case "sep2"
                            RespTexto = " and "
                        Case "0"
                            RespTexto = "zero"
                        Case "1"
                            RespTexto = "one"
                        Case "2"
                            RespTexto = "two"
                        Case "3"
                            RespTexto = "three"
                        Case "4"
                            RespTexto = "four"
                        Case "5"
                            RespTexto = "five"
                        Case "6"
                            RespTexto = "six"
                        Case "7"
                            RespTexto = "seven"
                        Case "8"
                            RespTexto = "eight"
                        Case "9"
                            RespTexto = "nine"
                        Case "10"
                            RespTexto = "ten"
                        Case "11"
                            RespTexto = "eleven"
                        Case "12"
                            RespTexto = "twelve"
                        Case "13"
                            RespTexto = "thirteen"
                        Case "14"
                            RespTexto = "fourteen"
                        Case "15"
                            RespTexto = "fifteen"
                        Case "16"
                            RespTexto = "sixteen"
                        Case "17"
                            RespTexto = "seventeen"
                        Case "18"
                            RespTexto = "eighteen"
                        Case "19"
                            RespTexto = "nineteen"
                        Case "20"
                            RespTexto = "twenty"
                        Case "30"
                            RespTexto = "thirty"
                        Case "40"
                            RespTexto = "forty"
                        Case "50"
                            RespTexto = "fifty"
                        Case "60"
                            RespTexto = "sixty"
                        Case "70"
                            RespTexto = "seventy"
                        Case "80"
                            RespTexto = "eighty"
                        Case "90"
                            RespTexto = "ninety"
                        Case "100"
                            RespTexto = "one hundred"
                        Case "200"
                            RespTexto = "two hundred"
                        Case "300"
                            RespTexto = "three hundred"
                        Case "400"
                            RespTexto = "four hundred"
                        Case "500"
                            RespTexto = "five hundred"
                        Case "600"
                            RespTexto = "six hundred"
                        Case "700"
                            RespTexto = "seven hundred"
                        Case "800"
                            RespTexto = "eight hundred"
                        Case "900"
                            RespTexto = "nine hundred"
                        Case "1000"
                            RespTexto = "thousand"
                        Case "v"
                            RespTexto = "twenty-"
                        Case "cc"
                            RespTexto = "one hundred"
                        Case "ccs"
                            RespTexto = "hundred"
                        Case "mm"
                            RespTexto = "million"
                        Case "mms"
                            RespTexto = "million"
                        Case "bb"
                            RespTexto = "billion"
                        Case "bbs"
                            RespTexto = "billion"
                    End Select

                Case Idiomas.Frances
                    Select Case num
                        Case "."
                            RespTexto = "virgule "
                        Case "sep1"
                            RespTexto = " et "
                        Case "sep2"
                            RespTexto = " "
                        Case "0"
                            RespTexto = "zéro"
                        Case "1"
                            If masculino Then RespTexto = "un" Else RespTexto = "un"
                        Case "2"
                            RespTexto = "deux"
                        Case "3"
                            RespTexto = "trois"
                        Case "4"
                            RespTexto = "quatre"
                        Case "5"
                            RespTexto = "cinq"
                        Case "6"
                            RespTexto = "six"
                        Case "7"
                            RespTexto = "sept"
                        Case "8"
                            RespTexto = "huit"
                        Case "9"
                            RespTexto = "neuf"
                        Case "10"
                            RespTexto = "dix"
                        Case "11"
                            RespTexto = "onze"
                        Case "12"
                            RespTexto = "douze"
                        Case "13"
                            RespTexto = "treize"
                        Case "14"
                            RespTexto = "quatorze"
                        Case "15"
                            RespTexto = "quinze"
                        Case "16"
                            RespTexto = "seize"
                        Case "17"
                            RespTexto = "dix sept"
                        Case "18"
                            RespTexto = "dix huit"
                        Case "19"
                            RespTexto = "dix neuf"
                        Case "20"
                            RespTexto = "vingt"
                        Case "30"
                            RespTexto = "trente"
                        Case "40"
                            RespTexto = "quarante"
                        Case "50"
                            RespTexto = "cinquante"
                        Case "60"
                            RespTexto = "soixante"
                        Case "70"
                            RespTexto = "soixante"
                        Case "80"
                            RespTexto = "quatre vingt"
                        Case "90"
                            RespTexto = "quatre vingt"
                        Case "100"
                            RespTexto = "cent"
                        Case "200"
                            RespTexto = "deux cent"
                        Case "300"
                            RespTexto = "trois cent"
                        Case "400"
                            RespTexto = "quatre cent"
                        Case "500"
                            RespTexto = "cinq cent"
                        Case "600"
                            RespTexto = "six cent"
                        Case "700"
                            RespTexto = "sept cent"
                        Case "800"
                            RespTexto = "huit cent"
                        Case "900"
                            RespTexto = "neuf cent"
                        Case "1000"
                            RespTexto = "mille"
                        Case "v"
                            RespTexto = "vingt "
                        Case "cc"
                            RespTexto = "cent"
                        Case "ccs"
                            RespTexto = "cent"
                        Case "mm"
                            RespTexto = "million"
                        Case "mms"
                            RespTexto = "millions"
                        Case "bb"
                            RespTexto = "billion"
                        Case "bbs"
                            RespTexto = "billions"
                    End Select

            End Select


            Return RespTexto

        End Function

        ''' <summary>
        ''' Spells one 000–999 group. texto_000 is ByRef, so it is trimmed and left-padded to three
        ''' digits in the caller's variable. In Spanish, "100" is "cien", 1xx starts with "ciento",
        ''' 21–29 use "veinti" plus the unit, and other tens join with " y ": "145" gives "ciento
        ''' cuarenta y cinco".
        ''' </summary>
        Private Function LeeCiento(ByRef texto_000 As String, idioma As Idiomas, masculino As Boolean) As String

            Dim temp As String
            Dim Unidades As String
            Dim decenas As String
            Dim Separador As String = ""
            Dim RespTexto As String = ""

            texto_000 = Trim(texto_000)

            If Len(texto_000) < 3 Then
                texto_000 = New String("0"c, 3 - Len(texto_000)) & texto_000
            End If

            temp = Left(texto_000, 1) '<---- 1er digito
            decenas = Mid(texto_000, 2, 1) '<---- 2er digito
            Unidades = Right(texto_000, 1) '<---- 3er digito

            ' The hundreds word is followed by sep2 only when tens or units follow, except for
            ' 1xx, where "ciento" always gets it because "100" has already returned.
            Select Case temp
                Case "0"
                    'No tiene decenas ni unidades (son cero)
                Case "1"
                    Select Case texto_000
                        Case "100"
                            'Caso de mil noviento y cien, por ejemplo
                            Return _CogeTexto("100", idioma, masculino)
                        Case Else
                            RespTexto = _CogeTexto("cc", idioma, masculino)
                    End Select
                    RespTexto += _CogeTexto("sep2", idioma, False)
                Case Else
                    RespTexto = _CogeTexto(temp & "00", idioma, masculino)
                    If decenas & Unidades <> "00" Then
                        RespTexto += _CogeTexto("sep2", idioma, False)
                    End If
            End Select

            Select Case idioma

                ' In French, 7x and 9x are built as soixante or quatre vingt plus the word for 1x,
                ' so 75 gives "soixante quinze". A 1 after the other tens joins with " et ", so 21
                ' gives "vingt et un". Teens return at once.
                Case Idiomas.Frances

                    Select Case decenas
                        Case "0"

                            '-> no hay que unirle

                        Case "1"

                            Return RespTexto & _CogeTexto(decenas & Unidades, idioma, masculino)

                        Case "7", "9"

                            '-> vingt + 10 .. 20
                            RespTexto += _CogeTexto(decenas & "0", idioma, masculino) & " "
                            RespTexto += _CogeTexto("1" & Unidades, idioma, masculino)

                            Return RespTexto

                        Case Else

                            RespTexto += _CogeTexto(decenas & "0", idioma, masculino)
                            If Unidades = "1" Then
                                Separador = _CogeTexto("sep1", idioma, False)
                            Else
                                Separador = " "
                            End If


                    End Select

                Case Else

                    Select Case decenas
                        Case "0"

                            '-> no hay que unirle

                        Case "1"

                            ' Teens come from the table as one word and end the group.
                            RespTexto += _CogeTexto(decenas & Unidades, idioma, masculino)
                            Return RespTexto

                        Case "2"

                            Select Case Unidades
                                Case "0"
                                    RespTexto += _CogeTexto("20", idioma, masculino)
                                    Return RespTexto
                                Case Else
                                    ' For 21–29, "veinti" is followed directly by the unit, as in
                                    ' "veintitres"; in English "twenty-" is followed by "three".
                                    RespTexto += _CogeTexto("v", idioma, masculino)
                                    Separador = ""
                            End Select
                        Case Else

                            RespTexto += _CogeTexto(decenas & "0", idioma, masculino)
                            ' Other tens join the unit with sep1: " y " in Spanish and "-" in
                            ' English, so 45 gives "cuarenta y cinco" or "forty-five".
                            Separador = _CogeTexto("sep1", idioma, False)

                    End Select
            End Select


            ' Units are appended last, and only when non-zero, so 40 gives just "cuarenta".
            If Unidades <> "0" Then
                RespTexto = RespTexto & Separador & _CogeTexto(Unidades, idioma, masculino)
            End If

            Return RespTexto

        End Function

        ''' <summary>
        ''' Spells a number. The integer part is split into 3-digit groups read from the largest
        ''' order down. Non-zero decimals follow the decimal word, read as an integer with one
        ''' "cero" per leading zero. The first letter is capitalised. More than 18 integer digits
        ''' return an error text; exceptions show a message box and give "".
        ''' </summary>
        Private Function NL(numero As Double, Optional idioma As Idiomas = Idiomas.Espanol, Optional decimales As Short = 0, Optional forzarTextoSepDecimal As String = "", Optional ByRef respError As String = "") As String

            Try


                Dim FormatoDecimales As String
                Dim NumeroEnTexto As String
                Dim ParteDecimalcadena As String = ""
                Dim ParteEnterasuma As Double
                Dim ParteEnteraTexto As String
                Dim NumeroOrdenpto5 As Short
                Dim NumeroOrdencadena As String = ""
                Dim PosOrden As Short
                Dim DosUltimasCifras As Integer
                Dim longitudOrden As Boolean
                Dim TextoVarible As String = ""
                Dim nTemp As String
                Dim nOrden(5) As String
                Dim ini As String

                Select Case idioma
                    Case Idiomas.Espanol, Idiomas.Frances, Idiomas.Ingles
                    Case Else
                        respError = "Idioma Incorrecto"
                        Return ""
                End Select

                ini = _CogeTexto(".", idioma, True)
                If forzarTextoSepDecimal <> "" Then ini = forzarTextoSepDecimal & " "

                ' Rounds to the requested number of decimals through Format; the decimal digits
                ' are then the last decimales characters of that text.
                FormatoDecimales = "0." & New String("0"c, decimales)
                NumeroEnTexto = Format(numero, FormatoDecimales)
                numero = Val(NumeroEnTexto)
                ParteEnterasuma = Int(numero)
                ParteEnteraTexto = Str(ParteEnterasuma)
                ParteEnteraTexto = Trim(ParteEnteraTexto)
                ' Left-padding with zeros guarantees that six full groups can be taken from the
                ' right, even for small numbers.
                ParteEnteraTexto = "0000000000000000000000" & ParteEnteraTexto
                If decimales > 0 Then
                    ParteDecimalcadena = Right(NumeroEnTexto, decimales)
                End If
                NumeroOrdenpto5 = 0

                'Array para ir recogiendo todos los bloques de información
                'Cada nOrden será un numero de 0 a 999, expresado con 3 digtos
                'Este será el de menor a mayor responsabilidad, es decir, 1 = miles, 2 = millones, 3 = billones, etc.

                Do
                    ' nOrden(0) holds units, 1 thousands, 2 millions, 3 thousands of millions, 4
                    ' billions and 5 thousands of billions. "2001500" gives "500", "001", "002"
                    ' and "000" for the rest.
                    nOrden(NumeroOrdenpto5) = Right(ParteEnteraTexto, 3)
                    ParteEnteraTexto = Left(ParteEnteraTexto, Len(ParteEnteraTexto) - 3)
                    If Asc(Right(ParteEnteraTexto, 1)) > 57 Or Asc(Right(ParteEnteraTexto, 1)) < 48 Then
                        ParteEnteraTexto = Left(ParteEnteraTexto, Len(ParteEnteraTexto) - 1)
                    End If

                    NumeroOrdenpto5 = CShort(NumeroOrdenpto5 + 1)
                Loop Until NumeroOrdenpto5 > 5

                ' Whatever remains after six groups is a seventh order, so any non-zero leftover
                ' means more than 18 digits.
                If Val(ParteEnteraTexto) > 0 Then
                    'ERROR NUMERO DEMASIADO GRANDE
                    Return "ERROR - Nº DEMASIADO GRANDE"
                End If

                'comprobada la longitud, se va a realizar el bucle desde el "bloque" mas grande que haya, que puede ser trillón, billones o un millón
                'a la hora de bajar de nivel se revisa si se cumplen las condiciones para dejar el texto por ejemplo: "un millón y 500 mil pesetas" 
                'o simplemente "1 millón" o "500 mil"
                NumeroOrdenpto5 = 3

                ' Each pass handles a pair of groups (thousands, then units) for billions,
                ' millions and finally plain units; the order name gets "s" for plural. Spanish
                ' 2001500 reads "dos millones", then "mil" without "un", then "quinientos", giving
                ' "Dos millones mil quinientos" once CantidadEnLetra collapses double spaces.
                Do
                    Select Case NumeroOrdenpto5
                        Case 3 : NumeroOrdencadena = "bb"
                        Case 2 : NumeroOrdencadena = "mm"
                        Case 1 : NumeroOrdencadena = ""
                    End Select
                    'OJO EL BUCLE ESTA ELABORADO DE CIERTA MANERA PARA QUE SE INDIQUE miles en vez de mil
                    If NumeroOrdenpto5 = 1 Then longitudOrden = False Else longitudOrden = True

                    ' Millions and billions are read in masculine form. Only the last pair,
                    ' thousands and units, follows the currency gender, so "doscientas mil
                    ' pesetas" agrees with the currency.
                    PosOrden = 0
                    DosUltimasCifras = (NumeroOrdenpto5 * 2) - 1

                    If nOrden(DosUltimasCifras) <> "000" Then
                        ' A thousands group of exactly one is "mil" alone in Spanish and French;
                        ' English reads "one" before "thousand".
                        If nOrden(DosUltimasCifras) = "001" Then
                            If idioma = Idiomas.Espanol OrElse idioma = Idiomas.Frances Then
                                'No es necesario unirle nada (ciento, no ciento y uno)
                            Else
                                TextoVarible = TextoVarible & LeeCiento(nOrden(DosUltimasCifras), idioma, longitudOrden)
                            End If
                        Else
                            TextoVarible = TextoVarible & LeeCiento(nOrden(DosUltimasCifras), idioma, longitudOrden)
                        End If
                        TextoVarible = TextoVarible & " " & _CogeTexto("1000", idioma, True) & " "
                        PosOrden = -1
                    End If
                    ' The order name is singular only when the thousands part is empty and the
                    ' group is one: "un millón", but "mil millones" and "dos millones".
                    If PosOrden = 0 And nOrden(DosUltimasCifras - 1) = "001" Then
                        'en el caso de que en vez de "1 billón" sea = "1 billones" ==> no achaca la s de "bb" a "bbs"
                    Else
                        NumeroOrdencadena = NumeroOrdencadena & "s"
                    End If
                    If nOrden(DosUltimasCifras - 1) <> "000" Then
                        TextoVarible = TextoVarible & LeeCiento(nOrden(DosUltimasCifras - 1), idioma, longitudOrden)
                        PosOrden = -1
                    End If
                    ' The order name is written when either group of the pair is non-zero. For the
                    ' units pair the name is "" or "s", which the table turns into nothing.
                    If PosOrden = -1 Then
                        TextoVarible = TextoVarible & " " & _CogeTexto(NumeroOrdencadena, idioma, True) & " "
                    End If
                    NumeroOrdenpto5 = CShort(NumeroOrdenpto5 - 1)
                Loop While NumeroOrdenpto5 >= 1
                TextoVarible = Trim(TextoVarible)
                If TextoVarible = "" Then TextoVarible = _CogeTexto("0", idioma, True)

                ' Decimals are spelled only when they are not all zero: 3.05 with two decimals
                ' becomes "Tres coma cero cinco".
                If decimales > 0 Then
                    If Val(ParteDecimalcadena) <> 0 Then
                        TextoVarible = Trim(TextoVarible) & " " & ini
                        For NumeroOrdenpto5 = 1 To decimales
                            nTemp = Mid(ParteDecimalcadena, NumeroOrdenpto5, 1)
                            If nTemp = "0" Then
                                TextoVarible = TextoVarible & _CogeTexto("0", idioma, True) & " "
                            Else
                                Exit For
                            End If
                        Next
                        ' The decimal digits are read as one integer by a recursive call and
                        ' lower-cased to continue the sentence.
                        TextoVarible = TextoVarible & LCase(NL(Val(ParteDecimalcadena), idioma))
                    End If

                End If

                ' Capitalises the first letter of the whole text.
                nTemp = Left(TextoVarible, 1)
                nTemp = UCase(nTemp)
                TextoVarible = Right(TextoVarible, Len(TextoVarible) - 1)
                TextoVarible = nTemp & TextoVarible
                Return (TextoVarible)
            Catch ex As Exception

                MsgBox(ex.ToString)
                Return ""

            End Try

        End Function

        ''' <summary>
        ''' Funcion que recibe una cantidad numerica y devuelve el texto de la misma
        ''' </summary>
        ''' <param name="cantidad">La cantidad, si se pone decimales se redondea segun numero de cifras</param>
        ''' <param name="idioma">Espanol, Frances o Ingles. Por defecto castellano</param>
        Public Function CantidadEnLetra(cantidad As Double, Optional idioma As Idiomas = Idiomas.Espanol, Optional numeroDecimales As Short = 0, Optional omitirMoneda As Boolean = False, Optional ByRef respError As String = "") As String

            ' Combines NL with currency names as "<integer words> <integer currency> <decimal
            ' word> <decimal words> <decimal currency>". NL is called with a marker as the decimal
            ' word so the two parts can be cut apart here. Errors go to respError and give "".
            Try

                Dim Mntemp, Mdtemp As String
                Dim Parte As String
                Dim Parte1, Parte2 As String
                Dim RespTexto As String
                Dim PosSeCa As Integer
                Dim varMonedaSeparadorParteDecimal As String
                Dim clave As String

                ' omitirMoneda blanks both names, leaving just the number words.
                If omitirMoneda Then
                    Mntemp = ""
                    Mdtemp = ""
                Else
                    Mntemp = Moneda_ParteEntera
                    Mdtemp = moneda_ParteDecimal
                End If

                varMonedaSeparadorParteDecimal = _CogeTexto(".", idioma, True)

                ' The marker splits the NL result: Parte1 is the text before it and Parte2 the
                ' text after its four characters.
                clave = "~##~"
                RespTexto = NL(cantidad, idioma, numeroDecimales, clave, respError) 'se almacena numero 

                PosSeCa = InStr(RespTexto, clave, vbTextCompare)
                If PosSeCa > 0 Then
                    Parte1 = Left(RespTexto, PosSeCa - 1)
                    Parte2 = Right(RespTexto, Len(RespTexto) - PosSeCa - 3)
                    Parte = Parte1
                    ' In this branch, a final "uno" before the currency is shortened to "un", so
                    ' "Veintiuno " becomes "Veintiun ".
                    If Len(Parte) >= 4 And Mntemp <> "" Then
                        If Right(Parte, 4) = "uno " Or Right(Parte, 4) = "Uno " Then
                            Parte = Left(Parte, Len(Parte) - 2) & " "
                        End If
                    End If
                    RespTexto = ""

                    ' In this branch, after exactly "Un " the plural currency is made singular by
                    ' removing a final "es" or "s": "dólares" gives "dólar" and "euros" gives
                    ' "euro".
                    If Parte = "Un " Then
                        If Len(Mntemp) > 2 Then
                            If Right(Mntemp, 1) = "s" Then
                                If Right(Mntemp, 2) = "es" Then
                                    RespTexto = Parte & Left(Mntemp, Len(Mntemp) - 2) & " " & varMonedaSeparadorParteDecimal
                                Else
                                    RespTexto = Parte & Left(Mntemp, Len(Mntemp) - 1) & " " & varMonedaSeparadorParteDecimal
                                End If
                            End If
                        End If
                    End If
                    If RespTexto = "" Then
                        RespTexto = Parte & Mntemp & " " & varMonedaSeparadorParteDecimal
                    End If


                    ' With a decimal currency, the "cero" words are dropped, a final "uno" becomes
                    ' "un", and the currency follows. 3.05 with euros and céntimos gives "Tres
                    ' euros coma cinco céntimos".
                    If Mdtemp <> "" Then
                        If Parte2 <> "" Then
                            Parte2 = Parte2.Replace("CERO", "")
                            Parte2 = Parte2.Replace("cero", "")
                        End If
                        If Trim(Parte2) <> "" Then
                            If Len(Parte2) > 4 Then
                                If Right(Parte2, 3) = "uno" Then
                                    Parte2 = Left(Parte2, Len(Parte2) - 1)
                                End If
                            End If
                            RespTexto = RespTexto & Parte2 & " " & Mdtemp
                        End If
                    Else
                        ' Without a decimal currency, the decimal words stay as NL wrote them,
                        ' zeros included.
                        RespTexto += Parte2
                    End If

                Else
                    ' No decimals were spelled, so the marker is absent and the currency follows
                    ' the number, as in "Cinco euros".
                    If Mntemp <> "" Then
                        RespTexto = RespTexto & " " & Mntemp
                    End If
                End If

                'los espacios dobles los cambia por uno solo
                Do While InStr(RespTexto, "  ", vbTextCompare) > 0
                    ' NL and the joins above leave double spaces, e.g. between "millones" and
                    ' "mil"; they are collapsed here.
                    RespTexto = RespTexto.Replace("  ", " ")
                Loop

                Return RespTexto

            Catch ex As Exception
                respError = ex.ToString
                Return ""
            End Try

        End Function

    End Class

#End Region

#End Region


    ''' <summary>
    ''' Categories reported by TipoSqlDadoDataType and read by TipoBasicoEs; the mapping in this
    ''' file never produces Color or Archivo.
    ''' </summary>
    Public Enum TiposBasicos
        Otro = 0
        Numero = 1
        Texto = 2
        Unicode = 3
        Fecha = 4
        Hora = 5
        Boleano = 6
        Color = 7
        Archivo = 8
    End Enum

    ''' <summary>
    ''' Type predicates based on Type.GetTypeCode, plus default display formats.
    ''' </summary>
    <Serializable>
    Public Class __Tipos

        ''' <summary>
        ''' Type.GetTypeCode returns Empty for Nothing and Object for Nullable types, so these
        ''' predicates give False for both. An enum reports its underlying type, so an Int32 enum
        ''' counts as numeric and as an integer.
        ''' </summary>
        Shared Function __EsFecha(Tipo As Type) As Boolean
            Try
                If Type.GetTypeCode(Tipo) = TypeCode.DateTime Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        Shared Function __EsBoolean(Tipo As Type) As Boolean
            Try
                If Type.GetTypeCode(Tipo) = TypeCode.Boolean Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        Shared Function __EsTexto(Tipo As Type) As Boolean
            Try
                Select Case Type.GetTypeCode(Tipo)
                    Case TypeCode.Char, TypeCode.String
                        Return True
                    Case Else
                        Return False
                End Select
            Catch ex As Exception
                Return False
            End Try
        End Function

        Shared Function __EsNumerico(Tipo As Type) As Boolean
            Try
                Select Case Type.GetTypeCode(Tipo)
                    Case TypeCode.Byte, TypeCode.Decimal, TypeCode.Double, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.SByte, TypeCode.Single, TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64
                        Return True
                    Case Else
                        Return False
                End Select
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Compares the type's full name instead of its type code, so unlike __EsNumerico an enum
        ''' is not numeric here; Nothing gives False.
        ''' </summary>
        Shared Function __EsNumerico_(Tipo As Type) As Boolean

            If Tipo Is Nothing Then Return False

            Select Case Tipo.ToString.ToUpper
                Case "System.Byte".ToUpper, "System.Decimal".ToUpper, "System.Double".ToUpper, "System.Int16".ToUpper, "System.Int32".ToUpper, "System.Int64".ToUpper, "System.SByte".ToUpper, "System.Single".ToUpper, "System.UInt16".ToUpper, "System.UInt32".ToUpper, "System.UInt64".ToUpper
                    Return True
                Case Else
                    Return False
            End Select

        End Function

        Shared Function __EsEntero(Tipo As Type) As Boolean
            Try
                Select Case Type.GetTypeCode(Tipo)
                    Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.SByte, TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64
                        Return True
                    Case Else
                        Return False
                End Select
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' True for any numeric type that is not integral: Decimal, Double or Single.
        ''' </summary>
        Shared Function __EsDecimal(Tipo As Type) As Boolean
            Try
                Select Case Type.GetTypeCode(Tipo)
                    Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                        Return True
                    Case Else
                        Return False
                End Select
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' These defaults are Shared and settable, so changing one affects every later
        ''' __DimeFormato result. "#,###,###,##0" shows 1234567 with group separators, e.g.
        ''' 1,234,567 under a culture that uses commas.
        ''' </summary>
        Public Shared Property __FormatoDefectoEnteros As String = "#,###,###,##0"
        Public Shared Property __FormatoDefectoDecimales As String = "#,###,###,##0.00"
        Public Shared Property __FormatoDefectoFechas As String = "dd/MM/yyyy"

        ''' <summary>
        ''' Picks a display format: "" for text, the integer or decimal default for numbers, the
        ''' date default for DateTime, and "" for everything else, such as Boolean.
        ''' </summary>
        Shared Function __DimeFormato(Tipo As Type) As String
            Try
                If __EsTexto(Tipo) Then Return ""
                If __EsNumerico(Tipo) Then
                    If __EsEntero(Tipo) Then
                        Return __FormatoDefectoEnteros
                    Else
                        Return __FormatoDefectoDecimales
                    End If
                End If
                If __EsFecha(Tipo) Then Return __FormatoDefectoFechas
                Return ""
            Catch ex As Exception
                Return ""
            End Try
        End Function

    End Class

End Class
