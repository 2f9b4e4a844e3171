''' <summary>
''' Builds SQL text fragments. One method adds a column and its value to an INSERT string shaped
''' "...(columns)...(values)", and the other turns a date into an ODBC escape literal. Failures are
''' reported through the ByRef RespError text instead of being thrown, and the affected call returns
''' "" on an exception.
''' </summary>
Public Class ClSql
    Public Shared Function ColocarCampoINSERT_SH(ByVal Cadena As String, ByVal Campo As String, ByVal Valor As String, _
                                                 Optional ByVal ColocarComillaSimple As Boolean = False, _
                                                 Optional ByRef RespError As String = "") As String
        Dim camponeto, acampo, avalor, sep, colon As String
        Try


            ' An empty value leaves the statement unchanged, so the column is not added either.
            If Valor = "" Then
                avalor = ""
            Else
                ' A value wrapped in "#" at both ends is inserted unquoted. Other values are
                ' quoted only when requested.
                If Valor.Substring(0, 1) = "#" And Right(Valor, 1) = "#" And Valor.Length > 1 Then
                Else
                    If ColocarComillaSimple Then Valor = TallaVik.Extensiones.SQL_EntreComillas(Valor, "'")
                End If
                avalor = "," & Valor
            End If
            If avalor = "" Then
                Return Cadena
            End If

            ' The statement must end in ")". If it does not, an error is appended and Cadena is
            ' returned unchanged. An empty Cadena or Campo also returns it unchanged, with no
            ' error.
            If Cadena <> "" And Campo <> "" Then
                If Right(Cadena, 1) = ")" Then
                Else
                    RespError &= vbCrLf & "INSERT MAL DEFINIDO " & Cadena : Return Cadena
                End If
            Else
                Return Cadena
            End If


            Dim Con As Integer
            Con = InStr(Cadena, ")")


            ' An empty column list "()" means no leading comma is used for either the column or
            ' the value.
            If Mid(Cadena, Con - 1, 1) = "(" Then
                sep = ""
            Else
                sep = ","
            End If
            ' Trace: "X (A) VALUES (1)" with Campo B and Valor 2 becomes "X (A,B) VALUES (1)". The
            ' last character is then cut and ",2)" appended, giving "X (A,B) VALUES (1,2)".
            acampo = Left(Cadena, Con - 1)
            camponeto = Right(Cadena, Len(Cadena) - Con + 1)

            acampo &= sep & Campo & camponeto
            acampo = Left(acampo, Len(acampo) - 1)
            If sep = "" And avalor <> "" Then
                avalor = Right(avalor, Len(avalor) - 1)
            End If
            acampo = acampo & avalor & ")"
            colon = acampo

        Catch ex As Exception
            If RespError <> "" Then RespError &= vbCrLf
            RespError &= "ColocarCampoINSERT_SH(" & Cadena & "," & Campo & "," & Valor & ")" & vbCrLf & ex.ToString
            Return ""
        End Try
        Return colon
    End Function
    Shared Function FechaLiteralSql_SH(ByRef Fecha As Date, Optional ByVal PonerHora As Boolean = False,
                                         Optional ByRef RespError As String = "") As String
        'Devuelve una fecha en formato literal válido para sentencias SQL
        Try
            ' Year > 2 rejects Date.MinValue and similar placeholders, returning "".
            If IsDate(Fecha) AndAlso Fecha.Year > 2 Then
                Dim F As String = ""
                Dim Fi As String = ""
                Dim Ff As String
                Ff = "' }"
                ' Produces "{ ts 'yyyy-MM-dd HH:mm:ss' }" with the time, or "{ d 'yyyy-MM-dd' }"
                ' without it.
                If PonerHora Then
                    Fi = "{ ts '"
                    F = "yyyy-MM-dd HH:mm:ss"
                Else
                    Fi = "{ d '"
                    F = "yyyy-MM-dd"
                End If
                FechaLiteralSql_SH = Fi & Format(Fecha, F) & Ff
            Else
                FechaLiteralSql_SH = ""
            End If
        Catch ex As Exception
            ' This overwrites RespError, whereas ColocarCampoINSERT_SH appends to it.
            RespError = "FechaLiteralGen(" & Fecha.ToString & ")" & ex.ToString
            Return ""
        End Try
    End Function
End Class
