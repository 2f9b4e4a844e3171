' Runs one SQL statement that returns no rows and yields its affected-row count, choosing the
' provider classes from TipoConexion. While a transaction is open and the caller does not exclude
' the call, the command runs on the shared _MyTransCnx connection under _MyTrans. Otherwise it
' opens, uses and closes its own connection built from CnxCadenaCompleta. Option Compare Text
' makes string comparisons such as ss <> "" and the "UPDATE " test case-insensitive. On failure it
' may gather field details for INSERT or UPDATE statements, writes an entry to A_ErrorSql.txt,
' puts the details and the statement in HelpLink, and rethrows.
Option Compare Text

Partial Public Class __DB


    ''' <summary>
    ''' Passing excluirDeLaTransaccion = True sends the statement through a separate connection, so
    ''' its effect does not depend on the pending transaction being committed or rolled back.
    ''' </summary>
    Public Overridable Async Function EjecutarSql_Async(ByVal InstruccionSql As String, Optional ByVal excluirDeLaTransaccion As Boolean = False) As Task(Of Integer)

        ' Starts at 0 and is returned unchanged when no branch assigns it: an unhandled connection
        ' type, or an empty web service reply.
        Dim idx As Integer

        Try
            ' Variable substitution runs before dispatch, so the rewritten text is what gets
            ' executed, logged and placed in HelpLink.
            If Not Me.NoPreguntarVariables Then InstruccionSql = Me.PreguntarVariablesInstruccionSql(InstruccionSql)

            Select Case Me.TipoConexion
                Case TiposConexion.OleDB
                    ' The CType on the next line requires _MyTransCnx to be this provider's
                    ' connection type; if it is not, the cast throws and the Catch logs it like
                    ' any SQL error.
                    If Me._hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim cmd = New OleDb.OleDbCommand(InstruccionSql, CType(Me._MyTransCnx, OleDb.OleDbConnection))
                        If Me.CnxTimeOut_s > 0 Then
                            cmd.CommandTimeout = Me.CnxTimeOut_s
                        End If
                        ' Attaching _MyTrans ties the statement to the shared transaction. The
                        ' shared connection is not disposed here because later calls still use it.
                        cmd.Transaction = Me._MyTrans
                        idx = Await cmd.ExecuteNonQueryAsync()
                    Else
                        ' Using disposes the private connection even when execution throws. Close
                        ' is only reached on success.
                        Using cnx = New OleDb.OleDbConnection(Me.CnxCadenaCompleta)
                            Await cnx.OpenAsync()
                            Dim cmd = New OleDb.OleDbCommand(InstruccionSql, cnx)
                            If Me.CnxTimeOut_s > 0 Then
                                cmd.CommandTimeout = Me.CnxTimeOut_s
                            End If
                            idx = Await cmd.ExecuteNonQueryAsync()
                            cnx.Close()
                        End Using
                    End If

                ' The SQL, ODBC, Oracle, MySql and SQLite branches below repeat the OleDB pattern,
                ' differing only in their provider classes.
                Case TiposConexion.SQL
                    If Me._hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim cmd = New SqlClient.SqlCommand(InstruccionSql, CType(Me._MyTransCnx, SqlClient.SqlConnection))
                        If Me.CnxTimeOut_s > 0 Then
                            cmd.CommandTimeout = Me.CnxTimeOut_s
                        End If
                        cmd.Transaction = Me._MyTrans
                        idx = Await cmd.ExecuteNonQueryAsync()
                    Else
                        Using cnx = New SqlClient.SqlConnection(Me.CnxCadenaCompleta)
                            Await cnx.OpenAsync()
                            Dim cmd = New SqlClient.SqlCommand(InstruccionSql, cnx)
                            If Me.CnxTimeOut_s > 0 Then
                                cmd.CommandTimeout = Me.CnxTimeOut_s
                            End If
                            idx = Await cmd.ExecuteNonQueryAsync()
                            cnx.Close()
                        End Using
                    End If

                Case TiposConexion.ODBC
                    If Me._hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim cmd = New Odbc.OdbcCommand(InstruccionSql, CType(Me._MyTransCnx, Odbc.OdbcConnection))
                        If Me.CnxTimeOut_s > 0 Then
                            cmd.CommandTimeout = Me.CnxTimeOut_s
                        End If
                        cmd.Transaction = Me._MyTrans
                        idx = Await cmd.ExecuteNonQueryAsync()
                    Else
                        Using cnx = New Odbc.OdbcConnection(Me.CnxCadenaCompleta)
                            Await cnx.OpenAsync()
                            Dim cmd = New Odbc.OdbcCommand(InstruccionSql, cnx)
                            If Me.CnxTimeOut_s > 0 Then
                                cmd.CommandTimeout = Me.CnxTimeOut_s
                            End If
                            idx = Await cmd.ExecuteNonQueryAsync()
                            cnx.Close()
                        End Using
                    End If

                Case TiposConexion.Oracle
                    If Me._hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim cmd = New OracleClient.OracleCommand(InstruccionSql, CType(Me._MyTransCnx, OracleClient.OracleConnection))
                        If Me.CnxTimeOut_s > 0 Then
                            cmd.CommandTimeout = Me.CnxTimeOut_s
                        End If
                        cmd.Transaction = Me._MyTrans
                        idx = Await cmd.ExecuteNonQueryAsync()
                    Else
                        Using cnx = New OracleClient.OracleConnection(Me.CnxCadenaCompleta)
                            Await cnx.OpenAsync()
                            Dim cmd = New OracleClient.OracleCommand(InstruccionSql, cnx)
                            If Me.CnxTimeOut_s > 0 Then
                                cmd.CommandTimeout = Me.CnxTimeOut_s
                            End If
                            idx = Await cmd.ExecuteNonQueryAsync()
                            cnx.Close()
                        End Using
                    End If

                Case TiposConexion.MySql
                    If Me._hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim cmd = New MySql.Data.MySqlClient.MySqlCommand(InstruccionSql, CType(Me._MyTransCnx, MySql.Data.MySqlClient.MySqlConnection))
                        If Me.CnxTimeOut_s > 0 Then
                            cmd.CommandTimeout = Me.CnxTimeOut_s
                        End If
                        cmd.Transaction = Me._MyTrans
                        idx = Await cmd.ExecuteNonQueryAsync()
                    Else
                        Using cnx = New MySql.Data.MySqlClient.MySqlConnection(Me.CnxCadenaCompleta)
                            Await cnx.OpenAsync()
                            Dim cmd = New MySql.Data.MySqlClient.MySqlCommand(InstruccionSql, cnx)
                            If Me.CnxTimeOut_s > 0 Then
                                cmd.CommandTimeout = Me.CnxTimeOut_s
                            End If
                            idx = Await cmd.ExecuteNonQueryAsync
                            cnx.Close()
                        End Using
                    End If

                ' The web service path ignores any open transaction and the timeout. It sends the
                ' statement with the full connection string and gets text back.
                Case TiposConexion.StrWS
                    Dim ss As String = Me.WS.STRDB_EjecutarSql(InstruccionSql, 2, Me.CnxCadenaCompleta, "", "", "", "")

                    ' A numeric reply is the affected count; for example, "3" returns 3.
                    ' Non-empty, non-numeric text is treated as an error message and thrown, so it
                    ' is also logged by the Catch. An empty reply leaves idx at 0.
                    If IsNumeric(ss) Then
                        idx = CType(ss, Integer)
                    Else
                        If ss <> "" Then
                            Throw New Exception("Error ejecutando " & InstruccionSql & vbNewLine & ss)
                        End If
                    End If

                Case TiposConexion.SQLite
                    If Me._hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim cmd = New SQLite.SQLiteCommand(InstruccionSql, CType(Me._MyTransCnx, SQLite.SQLiteConnection))
                        If Me.CnxTimeOut_s > 0 Then
                            cmd.CommandTimeout = Me.CnxTimeOut_s
                        End If
                        cmd.Transaction = Me._MyTrans
                        idx = Await cmd.ExecuteNonQueryAsync()
                    Else
                        Using cnx = New SQLite.SQLiteConnection(Me.CnxCadenaCompleta)
                            Await cnx.OpenAsync()
                            Dim cmd = New SQLite.SQLiteCommand(InstruccionSql, cnx)
                            If Me.CnxTimeOut_s > 0 Then
                                cmd.CommandTimeout = Me.CnxTimeOut_s
                            End If
                            idx = Await cmd.ExecuteNonQueryAsync
                            cnx.Close()
                        End Using
                    End If

                ' Any other connection type executes nothing and returns 0 without raising an
                ' error.
                Case Else

            End Select

        Catch ex As Exception
            Dim sCampos As String = ""
            Try
                ' Field checks run only when the full exception text contains this Spanish
                ' string-or-binary-data message. The helpers fill sCampos with their findings.
                If InStr(ex.ToString, "Los datos de cadena o binario", CompareMethod.Text) > 0 Then
                    ' INSERT INTO may appear anywhere in the statement, while UPDATE must begin it
                    ' after leading spaces are trimmed. Substring(0, 7) throws for shorter text.
                    ' The inner Try swallows that and any helper failure, so the original
                    ' exception is still the one logged and rethrown.
                    If InStr(InstruccionSql.ToUpper, "INSERT INTO ", CompareMethod.Text) > 0 Then
                        Me.ComprobarCamposInsertOk(InstruccionSql, sCampos)
                    ElseIf InstruccionSql.TrimStart.ToUpper.Substring(0, 7) = "UPDATE " Then
                        Me.ComprobarCamposUpdateOk(InstruccionSql, sCampos)
                    End If
                End If
            Catch ex2 As Exception
            End Try

            ' Each entry gives a general-format timestamp, the statement, the message and the full
            ' exception text, framed by dash rules.
            Dim sError As String = vbNewLine & Format(Now, "G") & " -------- Error ejecutando SQL:" & StrDup(50, "-") & vbNewLine & vbNewLine & InstruccionSql & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.ToString & vbNewLine & StrDup(100, "-") & vbNewLine
            ' The log goes in the user data folder returned by Sistema.Carpeta.datosUsuario(True).
            Sistema.Archivo.InsertarTexto(IO.Path.Combine(Sistema.Carpeta.datosUsuario(True), "A_ErrorSql.txt"), sError, 15000, Nothing)
            ' Callers read sCampos followed by the statement from HelpLink. When no field check
            ' ran, HelpLink holds only the statement.
            ex.HelpLink = sCampos & InstruccionSql
            ' The caller receives the same exception object after logging, so a failure is never
            ' turned into a return value.
            Throw ex
        End Try

        ' Reached only on success, with the count assigned by the chosen branch, or 0.
        Return idx
    End Function

End Class
