' Writes an audit row for each action to a log table and keeps that table trimmed according to a
' one-row configuration table. The constructor fixes the two table names and the connection;
' ComprobarEstructura declares both tables, and Registrar calls it by itself the first time an
' insert fails, then retries once. DimeDatosConfiguracion reads the retention settings, creating
' the row with defaults when it is absent, and both the configuration screen and RecortarLog
' depend on it. RecortarLog then deletes either rows older than the retention window or all but
' the newest rows by code.
Imports SW.Util
Imports Datos.DB

<Serializable()> _
Public Class Logs
    Property TablaLog As String
    Property TablaCfg As String
    Property StrDB As __DB
    Sub New(ByRef Db As __DB)
        Try
            TablaLog = "G_LOG"
            TablaCfg = "G_LOG_CFG"
            StrDB = Db
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Function ComprobarEstructura() As Boolean
        Try
            If StrDB.Conectar Then
                Dim oEstructura As New EVROLIN.__Estructura()
                Dim Propietario As String = ""
                ' Propietario always starts empty here, so SQL and StrWS connections get "dbo" and
                ' any other type gets no owner.
                If (Propietario = "" AndAlso (StrDB.TipoConexion = __DB.TiposConexion.SQL Or StrDB.TipoConexion = __DB.TiposConexion.StrWS)) Then Propietario = "dbo"
                With oEstructura.IncrementarTablas(StrDB.Info.Database, Propietario, TablaLog, "CODIGO", "")
                    ' CODIGO is the log key and is the column RecortarLog orders by to keep the
                    ' newest rows.
                    .IncrementarCampos(StrDB.TipoConexion, "CODIGO", "INT", , , , True, , False, True)
                    .IncrementarCampos(StrDB.TipoConexion, "FECHA", "DATETIME", , , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "ELEMENTO", "VARCHAR", 50, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "ID", "VARCHAR", 50, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "ACCION", "VARCHAR", 30, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "USUARIO", "VARCHAR", 30, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "MAQUINA", "VARCHAR", 50, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "OBSERVACION", "TEXT", , , , False, , True)
                End With
                With oEstructura.IncrementarTablas(StrDB.Info.Database, Propietario, TablaCfg, "CODIGO", "")
                    ' The configuration table holds a single row whose one-character key is "1".
                    .IncrementarCampos(StrDB.TipoConexion, "CODIGO", "VARCHAR", 1, , , True, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "DIAS", "INT", , , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "NUM_REGISTROS", "INT", , , , False, , True)
                End With
                Dim Resp As Boolean = False
                If oEstructura.ComprobarEstructura(StrDB) Then
                    Resp = True
                End If
                ComprobarEstructura = Resp
            Else
                ComprobarEstructura = False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            ComprobarEstructura = False
        End Try
    End Function
    Function Registrar(Elemento As String, Id As String, Accion As String, Usuario As String, Observacion As String) As Boolean
        ' A Static local in an instance method lives per Logs instance, so the automatic structure
        ' check happens at most once per instance.
        Static z_Comprobado_Elemento_Log As Boolean
        If StrDB.Conectar Then
            Dim Maquina As String = My.Computer.Name
            ' Trimmed to fit the 50-character MAQUINA column.
            If Maquina.Length > 50 Then Maquina = Maquina.Substring(0, 50)
            ' Starts from an empty column list and value list, which ColocarCampoINSERT fills one
            ' field at a time.
            Dim Sql As String = "INSERT INTO " & _TablaLog & "() VALUES ()"
            Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "FECHA", StrDB.SQL.A_Fecha(Now(), True))
            Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "ELEMENTO", Elemento, True)
            Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "ID", Id, True)
            Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "ACCION", Accion, True)
            Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "USUARIO", Usuario, True)
            Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "MAQUINA", Maquina, True)
            Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "OBSERVACION", Observacion, True)
            ' EjecutarSql lanza el error (tabla que aún no existe): cuenta como ninguna fila insertada
            Dim N As Integer = 0
            Try
                N = StrDB.EjecutarSql(Sql)
            Catch ex As Exception
            End Try
            If N <> 0 Then
                Return True
            Else
                ' The flag is set before the recursive retry, so the retry cannot recurse again;
                ' later failures simply return False.
                If Not z_Comprobado_Elemento_Log Then
                    ComprobarEstructura()
                    z_Comprobado_Elemento_Log = True
                    Return Registrar(Elemento, Id, Accion, Usuario, Observacion)
                Else
                    Return False
                End If
            End If
        Else
            Return False
        End If
    End Function
    Function PantallaConfiguracion() As Boolean
        Try
            Dim Dias, NumeroRegistros As Integer
            If DimeDatosConfiguracion(Dias, NumeroRegistros) Then
                Dim N As New FLogCfg
                N.z_Dias = Dias
                N.z_NumeroRegistros = NumeroRegistros
                ' Cancelling the dialog is not treated as an error and returns True without
                ' writing anything.
                If N.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim Sql As String = "UPDATE " & _TablaCfg & " SET"
                    Sql = Sql & " DIAS=" & N.z_Dias.ToString
                    Sql = Sql & ",NUM_REGISTROS=" & N.z_NumeroRegistros.ToString
                    ' Updates only the row with key "1"; zero affected rows is reported as a
                    ' failure.
                    Sql = Sql & " WHERE CODIGO=" & StrDB.SQL.PonComillas("1")
                    If StrDB.EjecutarSql(Sql) <> 0 Then
                        Return True
                    Else
                        MsgBox("Error actualizando registro")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                MsgBox("Error leyendo configuración")
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    Function PantallaLogs() As Boolean
        Try
            Dim N As New FLog
            N.z_Log = Me
            N.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Function DimeDatosConfiguracion(ByRef Dias As Integer, ByRef NumRegistros As Integer) As Boolean
        Try
            Dim Tabla As String = _TablaCfg
            Dim Sql As String = "SELECT DIAS,NUM_REGISTROS FROM " & _TablaCfg
            Sql = Sql & " WHERE CODIGO=" & StrDB.SQL.PonComillas("1")
            Dim Regs() As Object = StrDB.DimeValorCampos(Sql)
            ' No row yet: the defaults of 90 days and 10000 records are inserted and returned, but
            ' only when the insert affects a row.
            If Regs Is Nothing Then
                Sql = "INSERT INTO " & _TablaCfg & " () VALUES ()"
                Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "CODIGO", "1", True)
                Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "DIAS", "90")
                Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "NUM_REGISTROS", "10000")
                If StrDB.EjecutarSql(Sql) <> 0 Then
                    Dias = 90
                    NumRegistros = 10000
                    Return True
                Else
                    Return False
                End If
            Else
                ' Stored values are raised to minimums of 30 days and 5000 records; for example,
                ' 10 days stored is read as 30, while 20000 records stays 20000.
                Dias = Math.Max(StrDB.A_Integer(Regs(0)), 30)
                NumRegistros = Math.Max(StrDB.A_Integer(Regs(1)), 5000)
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            DimeDatosConfiguracion = False
        End Try
    End Function
    Function RecortarLog(Optional ByRef RespNRegistrosEliminados As Integer = 0) As Boolean
        Dim Dias, NumeroRegistros As Integer
        If DimeDatosConfiguracion(Dias, NumeroRegistros) Then
            If Dias < 30 Then Dias = 30
            ' The cut-off date is the retention window counted back from now; for example, 90 days
            ' means anything logged before that moment is old.
            Dim Fecha As Date = DateAdd(DateInterval.Day, -Dias, Now)
            Dim Sql As String = "SELECT COUNT(CODIGO) FROM " & _TablaLog
            Sql = Sql & " WHERE FECHA>" & StrDB.SQL.A_Fecha(Fecha)
            Dim Regs() As Object = StrDB.DimeValorCampos(Sql)
            Dim NumeroRegistrosActuales As Integer
            ' A missing result leaves the count at 0, which sends control to the keep-newest
            ' branch.
            If Regs Is Nothing Then
            Else
                NumeroRegistrosActuales = StrDB.A_Integer(Regs(0))
            End If
            ' When more rows fall inside the window than the limit allows, only rows older than
            ' the window are deleted, so every recent row is kept even above the limit.
            If NumeroRegistrosActuales > NumeroRegistros Then
                Sql = "DELETE FROM " & _TablaLog & " WHERE FECHA<" & StrDB.SQL.A_Fecha(Fecha)
            Else
                Dim Cod As Integer = 0
                ' TOP(n) is SQL Server syntax; MySQL/MariaDB and SQLite take LIMIT n, n as a parameter.
                Sql = "SELECT TOP(" & NumeroRegistros & ") CODIGO FROM " & _TablaLog & " ORDER BY CODIGO DESC"
                Dim Tb As DataTable
                If StrDB.TipoConexion = __DB.TiposConexion.MySql OrElse StrDB.TipoConexion = __DB.TiposConexion.SQLite Then
                    Tb = TablaConParametro("SELECT CODIGO FROM " & _TablaLog & " ORDER BY CODIGO DESC LIMIT @N", "@N", NumeroRegistros)
                Else
                    Tb = StrDB.DataTable(Sql)
                End If
                ' An empty log, or a failed query, returns False before any delete is built.
                If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then Return False
                ' Rows come back in descending code order, so the last one is the smallest code to
                ' keep; for example, with a limit of 10000 and codes 1 to 25000 that is 15001, and
                ' codes below it are deleted, leaving 10000 rows.
                Dim Rw As DataRow = Tb.Rows(Tb.Rows.Count - 1)
                Cod = StrDB.A_Integer(Rw.Item(0))
                Sql = "DELETE FROM " & _TablaLog & " WHERE CODIGO<" & Cod.ToString
            End If
            ' The affected-row count is handed back through the optional ByRef argument.
            RespNRegistrosEliminados = StrDB.EjecutarSql(Sql)
            Return True
        Else
            MsgBox("Error leyendo configuración")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Tabla de una consulta con un valor como parámetro (Nombre) de la orden de la conexión.
    ''' </summary>
    Friend Function TablaConParametro(Sql As String, Nombre As String, Valor As Object) As DataTable
        Dim Ad As IDbDataAdapter = StrDB.DataAdapter(Sql)
        ' The parameter is created by the select command itself, so its type belongs to whichever
        ' provider the connection uses.
        Dim P As IDbDataParameter = Ad.SelectCommand.CreateParameter()
        P.ParameterName = Nombre : P.Value = Valor
        Ad.SelectCommand.Parameters.Add(P)
        Dim DS As New DataSet
        Ad.Fill(DS)
        ' Returns the first table filled, which is the only result set that a single SELECT
        ' produces.
        Return DS.Tables(0)
    End Function
End Class
