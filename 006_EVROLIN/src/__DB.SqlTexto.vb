' Builds pieces of SQL text for the database layer. It turns values into typed literals, splits a
' SELECT into its clauses, and writes WHERE fragments for date ranges and for filter strings typed
' by users. It also reads field values back out of condition text and adds a column and value to
' an INSERT statement. The Shared double-underscore functions do the work, and the instance
' methods wrap them, adding per-instance settings such as the quote character, the wildcard
' characters and the table prefix and owner. Option Compare Text makes the string equality and
' Select Case comparisons below case-insensitive, so "null" and "NULL" match alike.
Option Compare Text

Imports SL.Datos
Imports TallaVik

Partial Public Class __DB
    Partial Public Class __SQL

        ''' <summary>
        ''' Turns a value into a SQL literal according to the SQL type name in Tipo. Nothing, DBNull
        ''' and values whose text is empty all become the bare word NULL before the type is looked
        ''' up. TipoSqlDadoDataType fills tipoBasico, and that value picks the branch.
        ''' </summary>
        Public Shared Function __A_SQL(Tipo As String, Valor As Object, Optional ByVal tipoCnx As TiposConexion = __DB.TiposConexion.SQL) As String
            Dim tipoBasico As TiposBasicos

            If Valor Is Nothing OrElse IsDBNull(Valor) OrElse Valor.ToString = "" Then
                Return "NULL"

            Else
                TipoSqlDadoDataType(Tipo, 0, 0, 0, False, tipoBasico)

                If tipoBasico = TiposBasicos.Numero Then
                    Return __A_Numero(__A_Double(Valor))

                ElseIf tipoBasico = TiposBasicos.Boleano Then
                    ' Math.Abs turns a negative integer such as -1 into 1, so a true value is
                    ' always written as 1.
                    Return __A_Numero(Math.Abs(__A_Integer(Valor)))

                ElseIf tipoBasico = TiposBasicos.Fecha Then
                    If IsDate(Valor) Then
                        Return __A_Fecha(CDate(Valor), True, tipoCnx)
                    Else
                        ' Text that IsDate cannot read gives NULL instead of an exception.
                        Return "NULL"
                    End If

                ElseIf tipoBasico = TiposBasicos.Hora Then
                    Return Valor.ToString.SQL_EntreComillas("'")
                ElseIf tipoBasico = TiposBasicos.Unicode Then
                    Dim Resul As String
                    Resul = Valor.ToString.SQL_EntreComillas("'")
                    ' The N prefix marks a Unicode string literal, and it is added only when the
                    ' quoting step produced a real literal. Prefixing the word NULL would give
                    ' NNULL.
                    If Resul = "NULL" Then
                        Return Resul
                    Else
                        Return "N" & Resul
                    End If
                Else
                    Return Valor.ToString.SQL_EntreComillas("'")
                End If
            End If
        End Function

#Region " SQL: SELECT "

        ''' <summary>
        ''' Realiza una descomposición del sql en partes: select, from, where, orderby, groupby
        ''' </summary>
        Public Function SELECT_Descomponer(ByVal iSql As String, ByRef Campos As String,
                                           ByRef Tablas As String, ByRef Condicion As String,
                                           ByRef Agrupacion As String,
                                           ByRef Orden As String) As Boolean
            Return __SELECT_Descomponer(iSql, Campos, Tablas, Condicion, Agrupacion, Orden)
        End Function


        ''' <summary>
        ''' Splits a SELECT on the first occurrence of each keyword, and each keyword needs a space
        ''' on both sides. ByRef outputs for clauses that are not found are left untouched, so
        ''' callers should clear them first. Example: "SELECT a,b FROM t WHERE x=1 ORDER BY a" gives
        ''' Campos "a,b", Tablas "t", Condicion "x=1 " (not trimmed) and Orden "a".
        ''' </summary>
        Public Shared Function __SELECT_Descomponer(ByVal iSql As String, ByRef Campos As String,
                                           ByRef Tablas As String, ByRef Condicion As String,
                                           ByRef Agrupacion As String,
                                           ByRef Orden As String) As Boolean
            Const stridSelect As String = "SELECT "
            Const strFrom As String = " FROM "
            Const strWhere As String = " WHERE "
            Const strOrden As String = " ORDER BY "
            Const strAgrupacion As String = " GROUP BY "

            Dim Aux1 As String
            Dim Pos As Integer

            If iSql Is Nothing Then Return False
            If iSql.Trim = "" Then Return False

            ' InStr is 1-based, so Pos is the 0-based index of the character after the space
            ' before FROM. Substring(0, Pos) therefore keeps that space, and Trim removes it.
            Pos = InStr(iSql.ToUpper, strFrom)
            If Pos > 0 Then
                Aux1 = iSql.Substring(0, Pos).Trim
            Else
                Aux1 = iSql
            End If

            ' Needs at least seven characters so that the 7-character "SELECT " prefix test cannot
            ' run past the end. Campos is set only when the text starts with SELECT.
            If Aux1.Length > stridSelect.Length - 1 Then
                If Aux1.ToUpper.Substring(0, stridSelect.Length) = stridSelect Then
                    Campos = Aux1.Substring(stridSelect.Length)
                End If
            End If
            ' A missing SELECT prefix leaves Campos empty and makes the result False. A SELECT
            ' without FROM still returns True, with only Campos filled.
            If Campos <> "" Then
                If Pos > 0 Then
                    iSql = iSql.Substring(Pos + strFrom.Length - 1)

                    ' ORDER BY is cut off before GROUP BY, and GROUP BY before WHERE. Each cut
                    ' removes the tail, so the later searches see only the text in front of it,
                    ' which matches the usual clause order.
                    Pos = InStr(iSql.ToUpper, strOrden)
                    If Pos > 0 Then
                        Orden = iSql.Substring(Pos + strOrden.Length - 1)
                        iSql = iSql.Substring(0, Pos)
                    End If

                    Pos = InStr(iSql.ToUpper, strAgrupacion)
                    If Pos > 0 Then
                        Agrupacion = iSql.Substring(Pos + strAgrupacion.Length - 1)
                        iSql = iSql.Substring(0, Pos)
                    End If

                    Pos = InStr(iSql.ToUpper, strWhere)
                    If Pos > 0 Then
                        Condicion = iSql.Substring(Pos + strWhere.Length - 1)
                        iSql = iSql.Substring(0, Pos)
                    End If

                    Tablas = iSql.Trim
                End If
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Builds a date-range fragment that starts with WHERE or AND. A bound that IsDate rejects
        ''' is simply left out, and if both are rejected the result is empty. A start date keeps its
        ''' time only when conHoras is set and the time is not midnight. Otherwise the comparison is
        ''' &gt;= midnight of that day.
        ''' </summary>
        Public Function CondicionFechas(ByVal campo As String,
                                        ByVal fechaInicial As String, ByVal fechaFinal As String,
                                        Optional ByVal conHoras As Boolean = True,
                                        Optional ByVal ponerWHERE As Boolean = False) As String

            Dim Resul As String
            Dim Fecha1, Fecha2 As Date
            Dim separador As String

            Resul = ""
            If ponerWHERE Then
                separador = " WHERE "
            Else
                separador = " AND "
            End If

            If IsDate(fechaInicial) Then
                If conHoras Then
                    If CDate(fechaInicial) > DateValue(fechaInicial) Then
                        Fecha1 = CDate(fechaInicial)
                    Else
                        Fecha1 = DateValue(fechaInicial)
                    End If
                Else
                    Fecha1 = DateValue(fechaInicial)
                End If

                Resul = Resul & separador & campo & " >= " & A_Fecha(Fecha1, conHoras)
                separador = " AND "
            End If

            If IsDate(fechaFinal) Then
                ' An end date with a time part and conHoras set is compared with <= at that exact
                ' moment. Any other end date becomes < midnight of the next day, which includes
                ' the whole final day. ToOADate + 1 adds exactly one day.
                If conHoras And CDate(fechaFinal) > DateValue(fechaFinal) Then
                    Resul = Resul & separador & campo & " <= " & A_Fecha(CDate(fechaFinal), conHoras)
                Else
                    Fecha2 = DateValue(fechaFinal)
                    Fecha2 = Date.FromOADate(Fecha2.ToOADate + 1)
                    Resul = Resul & separador & campo & " < " & A_Fecha(Fecha2, conHoras)
                End If
            End If

            If Resul <> "" Then
                Resul = Resul & " "
            End If

            Return Resul
        End Function

        ''' <summary>
        ''' Formats text typed by a user as a literal of the given basic type. Because of Option
        ''' Compare Text, NULL in any letter case passes straight through. Empty text for date,
        ''' number and boolean becomes NULL. Bad dates and bad numbers throw.
        ''' </summary>
        Public Function FormateaValor(ByVal Valor As String,
                                      ByVal tipoBasico As Datos.TiposBasicos) As String
            If Valor = "NULL" Then Return Valor

            If tipoBasico = TiposBasicos.Fecha Then
                If Valor = "" Then
                    Valor = "NULL"
                Else
                    If IsDate(Valor) Then
                        Dim masDatos As Boolean = False

                        ' A colon is taken as a sign that the text has a time, so A_Fecha is asked
                        ' to keep it.
                        If InStr(Valor, ":") > 0 Then masDatos = True

                        Valor = A_Fecha(CDate(Valor), masDatos)
                    Else

                        ' The text GETDATE() is accepted in place of a real date and replaced by
                        ' whatever Getdate returns.
                        If Valor.ToUpper = "GETDATE()" Then
                            Valor = Getdate()
                        Else
                            Throw New Exception("Fecha incorrecta " & Valor)
                        End If
                    End If
                End If
            ElseIf tipoBasico = TiposBasicos.Numero Then
                If Valor = "" Then
                    Valor = "NULL"
                Else
                    If IsNumeric(Valor) Then
                        Valor = A_Numero(Valor)
                    Else
                        Throw New Exception("Número incorrecto:" & Valor)
                    End If
                End If
            ElseIf tipoBasico = TiposBasicos.Boleano Then
                If Valor = "" Then
                    Valor = "NULL"
                Else
                    ' Only the listed false words map to 0; any other non-empty text, "maybe" for
                    ' example, becomes 1.
                    Select Case Valor.ToUpper
                        Case "FALSE", "F", "0", "N", "NO", "FALSO"
                            Valor = "0"
                        Case Else
                            Valor = "1"
                    End Select
                End If
            ElseIf tipoBasico = TiposBasicos.Unicode Then
                Valor = PonComillas(Valor)
                If Valor.ToUpper = "NULL" Then
                Else
                    Valor = "N" & Valor
                End If
            ElseIf tipoBasico = TiposBasicos.Texto OrElse tipoBasico = TiposBasicos.Hora Then
                Valor = PonComillas(Valor)
            Else
                Valor = PonComillas(Valor)
            End If

            Return Valor
        End Function

        Public Function PonComillas(ByVal Texto As String) As String
            Return Texto.SQL_EntreComillas(comilla)
        End Function

        ''' <summary>
        ''' Quotes each element into a new array of the same length. A null or empty input gives
        ''' Nothing rather than an empty array.
        ''' </summary>
        Public Function PonComillas(ByVal valores() As String) As String()
            Dim Valorsalida As String()
            Dim Ub As Integer
            Dim indice As Integer
            If valores Is Nothing OrElse valores.Length = 0 Then Return Nothing

            Ub = valores.GetUpperBound(0)
            ReDim Valorsalida(Ub)
            For indice = 0 To Ub
                Valorsalida(indice) = PonComillas(valores(indice))
            Next

            Return Valorsalida
        End Function

#End Region

        ''' <summary>
        ''' Turns a filter line typed by a user into " AND (...) ", with one comparison per piece
        ''' split on separadorCampos and the pieces joined by OR. For example "&gt;=5" with a
        ''' numeric field gives "campo &gt;= 5". The bare words NULL and NOT NULL are special cases.
        ''' An empty line, or one equal to the wildcard alone, gives "".
        ''' </summary>
        Public Function DimeFiltroSucesivo(ByVal tabla As String,
                                           ByVal campo As String, ByVal lineaTextoOrigen As String,
                                           Optional ByVal ponerloLIKE As Boolean = False,
                                           Optional ByVal esCampoNumerico As Boolean = False,
                                           Optional ByVal separadorCampos As String = ";") As String
            Dim yaestaCampo As Boolean, Condiciones As String, Condicion As String
            Dim Aux1 As String
            Dim Operando As String
            Dim Ic As Integer

            Operando = ""
            Aux1 = lineaTextoOrigen
            If Trim(UCase(Aux1)) = "NULL" Then

                Condiciones = " AND (" & tabla & "." & campo & " IS NULL"
                If esCampoNumerico Then
                    Condiciones = Condiciones & ") "
                Else
                    ' For text fields, NULL also matches the empty string.
                    Condiciones = Condiciones & " OR " & tabla & "." & campo & "='') "
                End If

                Return Condiciones

            ElseIf Trim(UCase(Aux1)) = "NOT NULL" Then

                Condiciones = " AND (" & tabla & "." & campo & " IS NOT NULL)"
                Return Condiciones
            End If


            If Aux1 <> "" And Aux1 <> comodin Then
                yaestaCampo = False
                Condiciones = " AND ("

                Do While Aux1 <> ""

                    Operando = ""

                    If yaestaCampo Then
                        Condiciones = Condiciones & " OR "
                    End If

                    Ic = InStr(Aux1, separadorCampos) 'en lugar de ";"
                    If Ic > 0 Then
                        Condicion = Aux1.Substring(0, Ic - 1)
                        Aux1 = Aux1.Substring(Ic)
                    Else
                        Condicion = Aux1
                        Aux1 = ""
                    End If

                    ' An operator is looked for only when the piece has at least two characters.
                    ' Two-character operators are tried first, so ">=" is not read as ">" followed
                    ' by "=5".
                    If Len(Condicion) > 1 Then
                        Dim Op1 As String = Condicion.Substring(0, 1)
                        Dim Op2 As String = Condicion.Substring(0, 2)
                        Select Case Op2
                            Case ">=", "<=", "<>", "!=", "!<", "!>"
                                Operando = " " & Op2 & " "
                                Condicion = Condicion.Substring(2)
                            Case Else
                                Select Case Op1
                                    Case "=", ">", "<"
                                        Operando = " " & Op1 & " "
                                        Condicion = Condicion.Substring(1)
                                End Select
                        End Select

                    End If

                    ' With no explicit operator, a wildcard in the piece or an earlier LIKE
                    ' switches to LIKE. Because ponerloLIKE is set here, later pieces without an
                    ' operator stay LIKE. An explicit operator turns it off again for the pieces
                    ' that follow.
                    If Operando = "" Then
                        If InStr(Condicion, comodin) <> 0 Or ponerloLIKE Then
                            Operando = " LIKE "
                            ponerloLIKE = True
                        Else
                            Operando = " = "
                        End If
                    Else
                        ponerloLIKE = False
                    End If

                    If ponerloLIKE Then
                        ' LIKE pieces always get a trailing wildcard, so "abc" matches anything
                        ' that starts with abc.
                        If Right(Condicion, 1) <> comodin Then
                            Condicion = Condicion & comodin
                        End If
                    End If

                    If tabla <> "" Then
                        Condiciones = Condiciones & tabla & "."
                    End If
                    If esCampoNumerico Then
                        Condiciones = Condiciones & campo & Operando & FormateaValor(Condicion, TiposBasicos.Numero)
                    Else
                        Condiciones = Condiciones & campo & Operando & PonComillas(Condicion)
                    End If

                    yaestaCampo = True

                Loop
                Condiciones = Condiciones & ") "

                Return Condiciones
            End If

            Return ""
        End Function

        Public Function ReemplazarComodines(ByVal Texto As String) As String
            Return __ReemplazarComodines(Texto, comodin, comodinCaracter)
        End Function

        ''' <summary>
        ''' Maps the user wildcards ? and * to the SQL ones. A replacement character that is empty
        ''' skips that mapping, and a Nothing input gives "".
        ''' </summary>
        Public Shared Function __ReemplazarComodines(ByVal Texto As String,
                                                     Optional comodinPrincipal As String = "%",
                                                     Optional comodinUnCaracter As String = "_") As String
            If Texto Is Nothing Then Return ""

            If comodinUnCaracter <> "" Then Texto = Texto.Replace("?", comodinUnCaracter)
            If comodinPrincipal <> "" Then Texto = Texto.Replace("*", comodinPrincipal)

            Return Texto
        End Function


        ''' <summary>
        ''' Names that already hold a dot or a double quote, or that contain both square brackets,
        ''' are returned unchanged as already qualified or delimited. Other names are wrapped in
        ''' _PrefijoTabla and _SufijoTabla, with the delimited owner and a dot in front when
        ''' _Propietario is set. Any exception gives "".
        ''' </summary>
        Public Function ColocarPrefijoTabla(tabla As String) As String
            Try

                If tabla <> "" Then

                    If Not (InStr(tabla, ".") = 0 AndAlso InStr(tabla, """") = 0) OrElse (InStr(tabla, "[") <> 0 AndAlso InStr(tabla, "]") <> 0) Then
                        Return tabla
                    Else
                        Dim propi As String = ""
                        If _Propietario <> "" Then propi = _PrefijoTabla + _Propietario + _SufijoTabla + "."
                        Return propi + _PrefijoTabla + tabla + _SufijoTabla
                    End If
                Else
                    Return ""
                End If

            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Finds the value that a condition such as "T.CAMPO = 'x'" assigns to campo, and returns
        ''' it without its quotes and with doubled quotes collapsed. It returns "" when no piece
        ''' matches.
        ''' </summary>
        Public Shared Function __CondicionSql_DimeValor(ByVal campo As String, ByVal condicionSql As String) As String
            Dim Resul As String
            Dim Ic2 As Integer
            Dim Aux1 As String
            Dim c0 As Integer, c1 As Integer, tabla As String
            Dim Condi() As String

            If condicionSql = "" Then
                Return ""

            End If

            ' The AND separators become line feeds so that Split can cut the text into simple
            ' comparisons.
            condicionSql = condicionSql.Replace_CI(" AND ", vbLf)

            Condi = condicionSql.Split(vbLf)

            c0 = Condi.GetUpperBound(0)

            For c1 = 0 To c0

                ' A piece with an odd number of single quotes means an AND was inside a string
                ' literal. That piece is glued back onto the next one with " AND " restored, and
                ' it is blanked. Because the next piece is checked on the next pass, a literal
                ' that spans several ANDs is rebuilt step by step. The last piece is never
                ' checked.
                If c1 < c0 Then

                    Aux1 = Condi(c1)
                    If Aux1 <> "" Then
                        Ic2 = NumeroRepeticiones(Aux1, "'"c)
                        If STR_EsPar(Ic2) Then
                            'Aux1 está bien
                        Else
                            Condi(c1 + 1) = Aux1 & " AND " & Condi(c1 + 1)
                            Condi(c1) = ""
                        End If
                    End If

                End If

            Next

            For Each Aux1 In Condi

                If Not String.IsNullOrWhiteSpace(Aux1) Then

                    Aux1 = Aux1.Trim

                    ' Only one pair of outer parentheses is removed, so "(A=1)" is read as "A=1".
                    If Aux1.StartsWith("(") AndAlso Aux1.EndsWith(")") Then
                        Aux1 = Aux1.Substring(1, Aux1.Length - 2)
                    End If

                    Resul = VCad(Aux1, "=").Trim
                    tabla = Resul
                    ' For a qualified name, tabla is reduced by VCad with the dot separator, so
                    ' the match below also works against the part that tabla then holds.
                    If InStr(Resul, ".") > 0 Then
                        tabla = Resul
                        VCad(tabla, ".")
                        tabla = tabla.Trim.ToUpper
                    End If

                    If Resul.ToUpper = campo.ToUpper OrElse (tabla <> "" AndAlso tabla = campo.ToUpper) Then

                        ' Aux1 here is the text that remains after the VCad call on "=", and it is
                        ' returned as the value.
                        Resul = Aux1.Trim

                        If Resul.Substring(0, 1) = "'" And Resul.Substring(Resul.Length - 1) = "'" Then
                            Resul = Resul.Substring(1, Resul.Length - 2)
                            Resul = Resul.Replace("''", "'")
                        End If

                        Return Resul
                    End If
                End If
            Next

            Return ""
        End Function

        ''' <summary>
        ''' Returns an array aligned with Campos, where slot i holds the value assigned to Campos(i)
        ''' in the AND-joined condition. Slots with no match stay Nothing, and a later match for the
        ''' same field overwrites an earlier one. Unlike __CondicionSql_DimeValor, it does not
        ''' handle quotes that contain AND and does not collapse doubled quotes.
        ''' </summary>
        Public Shared Function __CondicionSql_DimeValores(ByVal Campos() As String, ByVal CondicionSql As String) As String()
            Dim Aux1 As String
            Dim Ic As Integer
            Dim Campo As String
            Dim Aux2 As String
            Dim ValoresCampo() As String
            Dim c0, c1 As Integer

            If Campos Is Nothing Then Return Nothing

            c0 = Campos.GetUpperBound(0)
            ReDim ValoresCampo(c0)

            Do
                ' Ic is 1-based, so Substring(0, Ic - 1) is the text before " AND " and
                ' Substring(Ic + 4) skips all five characters. For example "A='1' AND B=2" gives
                ' Ic 6, the piece "A='1'" and the rest "B=2".
                Ic = InStr(CondicionSql.ToUpper, " AND ")
                If Ic > 0 Then
                    Aux1 = CondicionSql.Substring(0, Ic - 1)
                    CondicionSql = CondicionSql.Substring(Ic + 4)
                Else
                    Aux1 = CondicionSql
                    CondicionSql = ""
                End If

                If Aux1 <> "" Then
                    Campo = VCad(Aux1, "=")
                    If Campo <> "" Then
                        For c1 = 0 To c0
                            If Campo.ToUpper = Campos(c1).ToUpper Then
                                Aux2 = Aux1
                                If Aux2 <> "" And Aux2.Length > 1 Then
                                    If Aux2.Substring(0, 1) = "'" AndAlso Aux2.Substring(Aux2.Length - 1) = "'" Then
                                        Aux2 = Aux2.Substring(1)
                                        Aux2 = Aux2.Substring(0, Aux2.Length - 1)
                                    End If
                                End If
                                ValoresCampo(c1) = Aux2
                            End If
                        Next
                    End If
                End If

                If CondicionSql = "" Then Exit Do
            Loop

            Return ValoresCampo
        End Function

        ''' <summary>
        ''' A list of exactly "*" counts as containing every field. A null or empty list contains
        ''' none. Names are compared after trimming and ignoring case.
        ''' </summary>
        Public Shared Function __CampoEstaIncluidoEnListaCampos(ByVal Campo As String, ByVal ListaCamposSepComas As String) As Boolean
            Dim Campos() As String

            If ListaCamposSepComas = "*" Then
                Return True
            End If

            If ListaCamposSepComas Is Nothing OrElse ListaCamposSepComas = "" Then Return False

            Campos = ListaCamposSepComas.Split(",")

            Return __CampoEstaIncluidoEnListaCampos(Campo, Campos)

        End Function

        Public Shared Function __CampoEstaIncluidoEnListaCampos(ByVal Campo As String, ByVal ListaCampos() As String) As Boolean
            If ListaCampos Is Nothing Then Return False

            For Each x As String In ListaCampos

                If x.ToUpper.Trim = Campo.ToUpper.Trim Then
                    Return True
                End If

            Next

            Return False
        End Function

        ''' <summary>
        ''' Double.ToString uses the culture of the current thread, so the culture's decimal
        ''' separator is replaced with a dot for SQL. For example 1234.5 in a culture that uses a
        ''' comma gives "1234,5" and then "1234.5". When the culture already uses a dot, the text is
        ''' left as it is.
        ''' </summary>
        Public Shared Function __A_Numero(ByVal Numero As Double) As String
            Dim Res As String

            Const separadorDeciamal As Char = "."
            Dim decActual As String

            'ADO.net NO utiliza la cultura del hilo principal, para formatear los números. Entonces, para no daros problemas, cambiamos el punto decimal de ADO.net para que sea el mismo que en la cultura del hilo principal y "A_número" se comporte correctamente: Obtenemos número con el punto decimal de la cultura ("," o ".") grabamos un ".", solo si el punto decimal de la cultura es ","
            decActual = TallaVik.Extensiones.SYS_SeparadorDecimal

            Res = Numero.ToString
            If decActual <> separadorDeciamal Then
                Res = Res.Replace(decActual, ".")
            End If

            Return Res

        End Function

        Public Function A_Numero(ByVal Numero As Double) As String
            Return __A_Numero(Numero)
        End Function

        ''' <summary>
        ''' Adds Campo to the first parenthesised list and Valor to the last one of an INSERT
        ''' statement. For example "INSERT INTO T (A) VALUES (1)" with B and 2 gives "INSERT INTO T
        ''' (A,B) VALUES (1,2)". An empty Valor, Cadena or Campo returns Cadena unchanged. Text that
        ''' does not end in ")" throws.
        ''' </summary>
        Public Shared Function __ColocarCampoINSERT(ByVal Cadena As String, ByVal Campo As String, ByVal Valor As String,
                                                    Optional ColocarComillaSimple As Boolean = False) As String
            Dim Coma As String
            Dim Ic As Integer, C1 As String, C2 As String
            Dim Final As String
            Dim ParteValor As String

            If Valor = "" Then
                ParteValor = ""
            Else
                ' A value wrapped in # characters is kept exactly as it is. Any other value is
                ' quoted only when ColocarComillaSimple is set.
                If Valor.Substring(0, 1) = "#" And Right(Valor, 1) = "#" And Valor.Length > 1 Then
                Else
                    If ColocarComillaSimple Then Valor = Valor.SQL_EntreComillas("'")
                End If
                ParteValor = "," & Valor
            End If

            If ParteValor = "" Then Return Cadena

            If Cadena <> "" And Campo <> "" Then
                If Right(Cadena, 1) <> ")" Then
                    Throw New Exception("INSERT MAL DEFINIDO " & Cadena)
                End If
            Else
                Return Cadena
            End If

            Ic = InStr(Cadena, ")")
            ' An empty column list "()" is detected by the "(" just before the first ")". In that
            ' case no comma is written before the new column, and the value loses its leading
            ' comma below.
            If Mid(Cadena, Ic - 1, 1) = "(" Then
                Coma = ""
            Else
                Coma = ","
            End If

            Final = Left(Cadena, Ic - 1)
            C2 = Right(Cadena, Len(Cadena) - Ic + 1)

            C1 = Final & Coma & Campo & C2

            ' The closing parenthesis of the VALUES list is dropped so that the value can be
            ' appended and the list closed again.
            C1 = Left(C1, Len(C1) - 1)

            If Coma = "" And ParteValor <> "" Then
                ParteValor = Right(ParteValor, Len(ParteValor) - 1)
            End If

            C1 = C1 & ParteValor & ")"

            Return C1
        End Function

        Public Function ColocarCampoINSERT(ByVal Cadena As String, ByVal Campo As String, ByVal Valor As String,
                                           Optional ColocarComillaSimple As Boolean = False) As String
            Return __ColocarCampoINSERT(Cadena, Campo, Valor, ColocarComillaSimple)
        End Function

    End Class
End Class
