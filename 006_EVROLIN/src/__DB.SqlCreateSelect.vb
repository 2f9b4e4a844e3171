' Builds and edits SQL statements as plain text, without parsing, for the connection kinds in
' TiposConexion. One routine appends a column definition to a CREATE TABLE statement, and its
' output can be passed back in to grow the column list. The other two locate FROM, WHERE, GROUP BY
' and ORDER BY by substring search, either to split a SELECT into its parts or to add a condition
' to it. The methods share no state. Option Compare Text makes the = and Select Case string tests
' in this file case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.SQLite
Imports System.Data.OracleClient
Imports TallaVik

Partial Public Class __DB
    Partial Public Class __SQL


        ''' <summary>
        ''' Groups seven serializable strings: date formats with and without time, a delimiter, and
        ''' a prefix/suffix pair for each form.
        ''' </summary>
        <Serializable()> Public Structure SqlFormatoFecha
            Dim formato As String
            Dim formatoConHora As String
            Dim delimitador As String
            Dim prefijo As String
            Dim sufijo As String
            Dim prefijoConHora As String
            Dim sufijoConHora As String
        End Structure

        ''' <summary>
        ''' Appends one column to the column list of a CREATE TABLE statement and closes the
        ''' parenthesis again, so calls can be chained. Example with SQL: "CREATE TABLE T ()" plus
        ''' Id, Int32, not nullable gives "CREATE TABLE T (Id [int]  NOT NULL )". Feeding that back
        ''' with Nom, String, 50, nullable gives "CREATE TABLE T (Id [int]  NOT NULL ,Nom
        ''' varchar(50) NULL )".
        ''' </summary>
        Public Shared Function __CreateTable_NuevoCampo(instruccionSql As String,
                                        nombreCampo As String, PermitirNulos As Boolean,
                                        TipoCampo As String, Optional LongCampo As Integer = 0, Optional TipoDB As TiposConexion = TiposConexion.SQL) As String
            Dim DB As String = instruccionSql
            Dim Cmd As String
            Dim fin As Boolean
            If DB <> "" Then
                ' Only a statement ending in ")" loses its closing parenthesis. Trailing spaces
                ' are then dropped until a "(" is reached, meaning an empty list, so fin
                ' suppresses the comma, or until any other character is reached.
                If DB.Substring(DB.Length - 1) = ")" Then
                    DB = DB.Substring(0, DB.Length - 1)
                    Do
                        Cmd = DB.Substring(DB.Length - 1)
                        Select Case Cmd
                            Case " " : DB = DB.Substring(0, DB.Length - 1)
                            Case "(" : fin = True : Exit Do
                            Case Else : Exit Do
                        End Select
                    Loop
                End If
            End If
            ' A comma is added whenever the list was not found empty. This includes empty input
            ' and input with no closing parenthesis, where the comma lands after the whole text.
            If Not fin Then DB = DB & ","
            Select Case TipoDB
                Case TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                    ' For OleDB, ODBC and MySql the name is bracketed unless it already starts
                    ' with "["; other kinds use the name as given.
                    If nombreCampo.Substring(0, 1) = "[" Then
                    Else : nombreCampo = "[" & nombreCampo & "]"
                    End If
            End Select
            DB += nombreCampo

            ' Accepts full .NET type names, so "System.Int32" becomes "Int32". The name must be
            ' longer than seven characters, so exactly "System." is left as is and then fails as
            ' an unknown type.
            If TipoCampo.Length > 7 Then
                If TipoCampo.Substring(0, 7).ToUpper = "SYSTEM." Then
                    TipoCampo = TipoCampo.Substring(7)
                End If
            End If

            Select Case TipoCampo.ToUpper
                Case "STRING", "CHAR"
                    ' Strings over 20,000,000 characters become text. Otherwise they become
                    ' varchar, with a length only when LongCampo is positive, so the default 0
                    ' gives a bare varchar.
                    If LongCampo > 20000000 Then
                        DB += " text"
                    Else
                        DB += " varchar"

                        If LongCampo > 0 Then
                            DB += "(" & LongCampo.ToString & ")"
                        End If
                    End If

                Case "SINGLE", "DOUBLE", "DECIMAL"
                    ' Each type branch spells the type per dialect: bare names for OleDB, ODBC and
                    ' MySql, bracketed names for SQL, StrWS and SQLite, and NUMBER and similar for
                    ' Oracle. A TipoDB matched by none of these cases appends no type at all.
                    Select Case TipoDB
                        Case TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                            DB += " float "
                        Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.SQLite
                            DB += " [float] "
                        Case TiposConexion.Oracle
                            DB += " NUMBER(12,3) "
                    End Select
                Case "INT64"
                    Select Case TipoDB
                        Case TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                            DB += " bigint "
                        Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.SQLite
                            DB += " [bigint] "
                        Case TiposConexion.Oracle
                            DB += " NUMBER(19,0) "
                    End Select
                Case "INTEGER", "INT32"
                    Select Case TipoDB
                        Case TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                            DB += " int "
                        Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.SQLite
                            DB += " [int] "
                        Case TiposConexion.Oracle
                            DB += " NUMBER(7,0) "
                    End Select
                Case "BYTE[]"
                    Select Case TipoDB
                        Case TiposConexion.OleDB, TiposConexion.ODBC
                            DB += " image "
                        Case TiposConexion.MySql
                            DB += " longblob "
                        Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.SQLite
                            DB += " [image] "
                        Case TiposConexion.Oracle
                            DB += " BLOB "
                    End Select
                ' Byte gets the same small integer column as Int16.
                Case "INT16", "BYTE"
                    Select Case TipoDB
                        Case TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                            DB += " smallint "
                        Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.SQLite
                            DB += " [smallint] "
                        Case TiposConexion.Oracle
                            DB += " NUMBER(5,0) "
                    End Select
                Case "TIMESPAN"
                    Select Case TipoDB
                        Case TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                            DB += " time "
                        Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.SQLite
                            DB += " [time] "
                        Case TiposConexion.Oracle
                            DB += " TIME "
                    End Select
                Case "DATETIME"
                    Select Case TipoDB
                        Case TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                            DB += " datetime "
                        Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.SQLite
                            DB += " [datetime] "
                        Case TiposConexion.Oracle
                            DB += " DATE "
                    End Select
                Case "BOOLEAN"
                    Select Case TipoDB
                        Case TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                            DB += " bit "
                        Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.SQLite
                            DB += " [bit] "
                        Case TiposConexion.Oracle
                            DB += " NUMBER(2,0) "
                    End Select
                Case Else
                    ' Any type name not listed above aborts with an exception naming both the type
                    ' and the column.
                    Throw New Exception("Tipo de campo incorrecto:" & TipoCampo & "--" & nombreCampo)
            End Select
            If PermitirNulos Then
                DB += " NULL "
            Else : DB += " NOT NULL "
            End If
            ' Restoring the closing parenthesis lets the result be passed back in for the next
            ' column.
            DB += ")"
            Return DB
        End Function


        ''' <summary>
        ''' Returns the table part of a SELECT, meaning the text between FROM and the first WHERE,
        ''' GROUP BY or ORDER BY. RespCampos receives the field list and RespCondicion the WHERE
        ''' condition, without any GROUP BY or ORDER BY. Example: "SELECT a, b FROM T WHERE x=1
        ''' ORDER BY a" returns "T", with RespCampos "a, b" and RespCondicion "x=1".
        ''' </summary>
        Public Shared Function __Select_DimeTablas(InstruccionSql As String, Optional ByRef RespCampos As String = "", Optional ByRef RespCondicion As String = "") As String
            If InstruccionSql Is Nothing Then Return ""
            Dim InDB As String = InstruccionSql

            InDB = InDB.Trim
            Dim a As Integer

            ' Input shorter than eight characters, or not starting with "SELECT ", returns empty
            ' and clears RespCampos, while RespCondicion keeps whatever the caller passed in.
            If InDB.Length < 8 Then
                RespCampos = ""
                Return ""
            End If

            If Microsoft.VisualBasic.Left(InDB.ToUpper, 7) = "SELECT " Then
                InDB = Microsoft.VisualBasic.Right(InDB, InDB.Length - 7)
            Else
                RespCampos = ""
                Return ""
            End If
            Dim Where As Integer
            ' InStr positions are 1-based, point at the space before the keyword, and report the
            ' first occurrence.
            a = Microsoft.VisualBasic.InStr(UCase(InDB), " FROM ", CompareMethod.Text)

            If a > 0 Then
                RespCampos = Microsoft.VisualBasic.Left(InDB, a - 1)
                RespCampos = Microsoft.VisualBasic.Trim(RespCampos)
                ' Drops everything through " FROM ". In the example a = 5, so the first 10
                ' characters go, leaving "T WHERE x=1 ORDER BY a".
                InDB = Microsoft.VisualBasic.Right(InDB, InDB.Length - a - 5)
                Where = Microsoft.VisualBasic.InStr(InDB.ToUpper, " WHERE ", CompareMethod.Text)
                Dim [Group] As Integer = Microsoft.VisualBasic.InStr(InDB.ToUpper, " GROUP BY ", CompareMethod.Text)
                Dim Order As Integer = Microsoft.VisualBasic.InStr(InDB.ToUpper, " ORDER BY ", CompareMethod.Text)
                ' Without WHERE, the table ends at GROUP BY if present, otherwise at ORDER BY,
                ' otherwise at the end of the text.
                If Where = 0 Then
                    RespCondicion = ""
                    If [Group] = 0 Then
                        a = Order
                    Else : a = [Group]
                    End If
                Else
                    ' Where + 6 as a 0-based index skips the space, WHERE and its trailing space.
                    ' In the example Where = 2, so the condition starts at index 8.
                    RespCondicion = InDB.Substring(Where + 6, InDB.Length - Where - 6).Trim
                    a = Microsoft.VisualBasic.InStr(RespCondicion.ToUpper, " GROUP BY ", CompareMethod.Text)
                    If a = 0 Then
                        a = Microsoft.VisualBasic.InStr(RespCondicion.ToUpper, " ORDER BY ", CompareMethod.Text)
                    End If
                    If a > 0 Then
                        ' Because a is the 1-based position of the space before the keyword,
                        ' Substring(0, a) keeps the condition up to that space, which the trim
                        ' then removes.
                        RespCondicion = RespCondicion.Substring(0, a).Trim
                    End If

                    ' When a WHERE is present, the table ends there whatever follows.
                    a = Where
                End If

                If a = 0 Then Return Microsoft.VisualBasic.Trim(InDB)

                Return Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Left(InDB, a - 1))
            Else
                ' Without FROM the result is empty, and RespCampos and RespCondicion are left
                ' unchanged.
                Return ""
            End If
        End Function

        ''' <summary>
        ''' Adds a condition to a SELECT and returns the new text, or returns the statement
        ''' unchanged when the condition is empty. An existing WHERE is wrapped so the old and new
        ''' parts are ANDed in parentheses. The new text goes before GROUP BY or, failing that,
        ''' before ORDER BY. Example: "SELECT * FROM T WHERE a=1 ORDER BY x" with "b=2" gives
        ''' "SELECT * FROM T WHERE (a=1 ) AND (b=2) ORDER BY x".
        ''' </summary>
        Public Shared Function __Select_ColocaCondicion(InstruccionSql As String, Condicion As String, Optional ByRef RespError As String = "") As String
            Try
                Dim DB As String = InstruccionSql
                Dim Cnd As String
                Dim a As String
                If IsNothing(Condicion) Then
                    Cnd = ""
                Else : Cnd = Condicion.Trim
                End If
                ' A leading "AND " or "WHER" is stripped so callers may pass either form. The WHER
                ' test drops six characters, assuming "WHERE " is what follows. Conditions of four
                ' characters or fewer are kept as they are.
                If Cnd.Length > 4 Then
                    a = Cnd.Substring(0, 4).ToUpper
                    If a = "AND " Then
                        Cnd = Cnd.Substring(4, Cnd.Length - 4).Trim
                    ElseIf a = "WHER" Then
                        Cnd = Cnd.Substring(6, Cnd.Length - 6).Trim
                    End If
                End If
                If Cnd = "" Then Return DB
                Dim Where As Integer
                Where = Microsoft.VisualBasic.InStr(DB.ToUpper, " WHERE ", CompareMethod.Text)
                Dim [Group] As Integer = Microsoft.VisualBasic.InStr(DB.ToUpper, " GROUP BY ", CompareMethod.Text)
                If [Group] = 0 Then [Group] = Microsoft.VisualBasic.InStr(DB.ToUpper, " ORDER BY ", CompareMethod.Text)

                Dim Pegar As String
                If Where > 0 Then Pegar = ") AND (" Else Pegar = " WHERE "
                If Where > 0 Then
                    ' Opens a parenthesis right after "WHERE ". The ") AND (" joiner and the ")"
                    ' appended to Cnd then close the old condition and wrap the new one.
                    DB = DB.Substring(0, Where + 6) & "(" & DB.Substring(Where + 6)
                    ' The inserted "(" moves any later GROUP BY or ORDER BY one character right,
                    ' so the stored position is shifted to stay on its leading space.
                    If [Group] > Where Then [Group] += 1
                    Cnd = Cnd & ")"
                End If
                If [Group] = 0 Then
                    DB += Pegar & Cnd
                Else
                    ' Substring(0, Group) keeps the space before the keyword, and the added " "
                    ' separates the new condition from the keyword that follows.
                    DB = DB.Substring(0, [Group]) & Pegar & Cnd & " " & DB.Substring([Group], DB.Length - [Group])
                End If
                Return DB
            Catch ex As Exception
                RespError = ex.ToString & vbCrLf & InstruccionSql
                Return ""
            End Try
        End Function


    End Class
End Class
