Option Compare Text

Imports VB = Microsoft.VisualBasic

Partial Public Class __DB
    ''' <summary>
    ''' Marker written in place of a tab inside values passed to the tab-separated NuevoRegistro,
    ''' where a real tab would be read as a separator.
    ''' </summary>
    Public Const CteTab = "##{TAB}##"
#Region "Funciones de propósito general"
    ''' <summary>
    ''' Inserta un nuevo registro en la tabla indicada.
    ''' </summary>
    ''' <param name="tabla">Tabla donde se desea insertar el registro.</param>
    ''' <param name="campoAutonumerico">Nombre del campo autonumérico. En esta función no servirá de nada indicar un campo autonumérico. El ContextoDatos se ocupará de conocerlo y asignarle su valor apropiadamente.</param>
    ''' <param name="campos">Array de nombre de campos del nuevo registro. Si el valor de un campo es nulo se debe omitir. Pasar null, "" o espacio en blanco produce el mismo efecto. Es decir, la base de datos considera que el campo es nulo.</param>
    ''' <param name="valores">Valores con los que se desea que aparezca el registro.</param>
    ''' <param name="setIdentityInsertON">En el caso del SQL Server, activa la opción 'SET IDENTITY INSERT ON', que se encuentra desactivada por defecto.</param>
    ''' <remarks>Si el campo "campoAutonumerico" está implicado en la cláusula Where ($where$) de una variable de comando, al sustituir la variable en vez de asignarle a $where$ 0 le asigna el +1 del nuevo autonumérico.</remarks>
    Public Function NuevoRegistro(tabla As String, campoAutonumerico As String, campos() As String, valores() As Object, Optional dtSchema As DataTable = Nothing, Optional setIdentityInsertON As Boolean = False) As Integer
        Dim autoNumerico = 0
        Dim ok As Boolean

        ' Without an identity column name this delegates to the Boolean overload. It returns 1 for
        ' an inserted row and 0 otherwise, so the 1 is a success flag, not an id.
        If String.IsNullOrWhiteSpace(campoAutonumerico) Then
            ok = NuevoRegistro(tabla, campos, valores, dtSchema)
            If ok Then
                autoNumerico = 1
            Else
                autoNumerico = 0
            End If

            Return autoNumerico
        End If

        ' Explicit identity values are only accepted on SQL Server. Any other engine throws before
        ' anything is executed.
        If setIdentityInsertON AndAlso TipoConexion <> TiposConexion.SQL Then
            Throw New Exception("La opción 'SET IDENTITY INSERT OFF' sólo está disponible para SQL Server")
        End If

        Try
            Dim cmd As String = SqlInsert_NuevoRegistro(tabla, campos, valores, dtSchema)
            Dim ok2 As Boolean = False

            If Not setIdentityInsertON Then
                Select Case TipoConexion
                    Case TiposConexion.SQL, TiposConexion.StrWS
                        If Info.SqlServer_iVersion >= 2005 Then
                            ' This depends on the generated INSERT containing exactly ") VALUES
                            ' (". If it does not, no OUTPUT clause is added and @doc stays empty.
                            ' The row is still inserted, but the function returns 0.
                            cmd = cmd.Replace(") VALUES (", ") OUTPUT Inserted." & campoAutonumerico & " INTO @doc VALUES (")
                            ' The table variable, the INSERT and the final SELECT go in one batch,
                            ' so the new identity comes back as the single row of the result.
                            cmd = "DECLARE @doc TABLE(ID int);" & vbNewLine & cmd
                            cmd &= ";" & vbNewLine
                            cmd &= "SELECT ID FROM @doc;"
                        Else
                            ' Older servers get SCOPE_IDENTITY(). It returns the identity
                            ' generated in this scope, not one produced by a trigger.
                            cmd &= ";" & vbNewLine & "SELECT SCOPE_IDENTITY()"
                        End If
                        ok2 = True
                    Case TiposConexion.SQLite
                        ' last_insert_rowid() is per connection, so it is sent in the same command
                        ' as the INSERT.
                        cmd &= ";" & vbNewLine & "select last_insert_rowid()"
                        ok2 = True
                    Case TiposConexion.MySql
                        ' LAST_INSERT_ID() is per connection too, so it goes in the same command.
                        cmd &= ";" & vbNewLine & "select last_insert_id()"
                        ok2 = True
                End Select
            End If

            ' Only SQL Server, StrWS, SQLite and MySQL read the new identity back from the database.
            ' Other engines, and the identity-insert path, take it from DimeValorId over the
            ' supplied fields and values.
            If ok2 Then
                Dim dts = DataTable(cmd, Nothing, "Table", False)
                If Not dts Is Nothing Then
                    If dts.Rows.Count > 0 Then
                        Return A_Integer(dts.Rows(0)(0))
                    End If
                End If
            Else
                ' The flag is forced to True while the statement runs and restored in Finally, so
                ' the caller's setting survives an exception.
                Dim tmp = NoPreguntarVariables
                Try
                    NoPreguntarVariables = True

                    If setIdentityInsertON Then
                        ' The ON switch, the INSERT and the OFF switch run inside one named
                        ' transaction in the same batch. SQL Server allows IDENTITY_INSERT on only
                        ' one table per session at a time.
                        cmd = "BEGIN TRAN SIION;" & vbNewLine & "SET IDENTITY_INSERT " & tabla & " ON;" & vbNewLine & cmd
                        cmd &= "SET IDENTITY_INSERT " & tabla & " OFF;" & vbNewLine
                        cmd &= "COMMIT TRAN SIION;"
                    End If

                    Dim NR = EjecutarSql(cmd, False)

                    If NR = 0 Then
                        Return 0
                    Else
                        Return DimeValorId(campoAutonumerico, campos, valores)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    NoPreguntarVariables = tmp
                End Try
            End If

            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function NuevoRegistro(tabla As String,
                                     campos() As String,
                                     valores() As Object,
                                     Optional dtSchema As DataTable = Nothing) As Boolean

        Dim cmd = SqlInsert_NuevoRegistro(tabla, campos, valores, dtSchema)
        Dim tmp = NoPreguntarVariables

        Try
            NoPreguntarVariables = True

            Dim NR = EjecutarSql(cmd, False)

            If NR = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' On failure, a log entry lists the statement and each field with its declared length.
            ' Text longer than the column is marked: a 12-character value for a column of length
            ' 10 gets the marker. The exception is rethrown after logging.
            Dim txt = vbNewLine & Format(Now, "G") & " - Error insertando registro:" & vbNewLine & vbNewLine & cmd & vbNewLine
            For i = 0 To campos.GetUpperBound(0)
                Dim valor As String
                ' valores may be Nothing or shorter than campos. Missing values are logged as
                ' empty.
                If valores IsNot Nothing AndAlso valores.GetUpperBound(0) >= i AndAlso Not valores(i) Is Nothing Then
                    valor = valores(i).ToString
                Else
                    valor = ""
                End If
                Dim campo = campos(i)
                If campo = "" Then Continue For
                Dim extra = ""
                Dim [long] = 0
                Dim tb As Datos.TiposBasicos
                Info.DimeDataType(tabla, campo, tb, [long])
                If tb = Datos.TiposBasicos.Texto OrElse tb = Datos.TiposBasicos.Unicode Then
                    If valor.Length > [long] Then
                        extra = "    <-----ERROR LONGITUD--------------------------"
                    End If
                End If
                txt &= vbNewLine & campos(i) & " --(" & Format([long], "") & ")--> " & valor & extra
            Next i

            txt &= vbNewLine
            Sistema.Archivo.InsertarTexto(IO.Path.Combine(Sistema.Carpeta.datosUsuario(True), "A_ErrorSql.txt"), txt, 12000, Nothing)
            Throw ex
        Finally
            NoPreguntarVariables = tmp
        End Try
    End Function
    Public Function SqlInsert_NuevoRegistro(tabla As String, campos() As String, valores() As Object, Optional dtSchema As DataTable = Nothing) As String
        Dim cmd = "INSERT INTO " & tabla & "() VALUES ()"
        Dim uf = campos.GetUpperBound(0)

        ' No fields gives an empty string instead of an INSERT.
        If uf < 0 Then Return ""

        ' valores2 is indexed in parallel with campos, so each value must sit at the same position
        ' as its field.
        Dim valores2 = CV_Formatear(tabla, campos, valores, dtSchema)

        Dim cont = 0
        For n = 0 To uf
            Dim campo = campos(n)
            ' An empty field name skips that field and its value together, keeping positions
            ' aligned.
            If campo = "" Then Continue For
            cmd = SQL.ColocarCampoINSERT(cmd, campo, valores2(n), False)
            cont += 1
        Next n

        Return cmd
    End Function
    ''' <summary>
    ''' Función para insertar un nuevo registro.
    ''' Los parámetros Tabla y Campo1_Tab_Valor1_Tab_Campo2_Tab_Valor2...tienen que estar rellenos.
    ''' Esta función es interesante porque monta el comando que hace falta para insertar un registro sin preocuparse de comas y comillas.
    ''' Los valores se pasan agrupados. A cada grupo se le llama mítico y constan de Campo-Tabulador-Valor.
    ''' </summary>
    ''' <param name="RespSql">Puede ser una variable pasada por referencia para la respuesta
    ''' </param>
    ''' <remarks>
    ''' Hay que tener turbo cuidado con lo que se pasa en "Valor". En el caso de que sea un string de pura numeracion se cogera como numerica para insertar y por tanto si comienza en 0( es dicho codigo ) o tiene el 6 de viuda, no almacenara lo que queremos.
    ''' </remarks>
    Public Function NuevoRegistro(
        Tabla As String,
        Campo1_Tab_Valor1_Tab_Campo2_ As String,
        Optional PonerComillas As Boolean = False,
        Optional ByRef RespSql As String = "") As Boolean

        If Tabla = "" Then Throw New Exception("No se ha definido la tabla")
        If Campo1_Tab_Valor1_Tab_Campo2_ = "" Then Throw New Exception("No se han definido los campos y valores")

        Dim campos As String = ""
        Dim valores As String = ""
        Dim cont As Integer = 0
        Dim LCampos As String = Campo1_Tab_Valor1_Tab_Campo2_
        Dim pos As Integer
        Dim campo As String
        Dim valor As String
        Dim senal As Boolean

        ' The string alternates field and value, separated by tabs. "Codigo", tab, "'A1'", tab,
        ' "Importe", tab, "5" produces INSERT INTO T (Codigo,Importe) VALUES ('A1',5). A value
        ' with no tab after it ends the list.
        Do While LCampos <> ""
            pos = InStr(LCampos, vbTab)
            campo = ""
            valor = ""
            ' A leading tab means an empty field name, and a field with no tab after it has no
            ' value. Both throw.
            If pos = 1 Then
                Throw New Exception("El campo no puede ser un valor nulo: " & " Tabla: " & Tabla & "  Campos: " & LCampos)
            ElseIf pos > 1 Then
                campo = VB.Left(LCampos, pos - 1)
                LCampos = VB.Right(LCampos, Len(LCampos) - pos)
                pos = InStr(LCampos, vbTab)
                If pos = 0 Then
                    valor = LCampos
                    LCampos = ""
                Else
                    valor = VB.Left(LCampos, pos - 1)
                    LCampos = VB.Right(LCampos, Len(LCampos) - pos)
                End If
            Else
                Throw New Exception("Campos y valores mal definidos")
            End If

            cont = cont + 1

            ' Without PonerComillas the value goes in verbatim, so text must already carry its
            ' quotes.
            If PonerComillas Then valor = SQL.PonComillas(valor)

            ' Tabs separate fields and values, so a literal tab inside a value must be written as
            ' CteTab. It is turned back into a tab after quoting.
            If InStr(valor, CteTab, vbTextCompare) > 0 Then valor = valor.Replace(CteTab, vbTab)

            If cont = 1 Then
                campos = "(" & campo
                valores = "(" & valor
            Else
                campos = campos & "," & campo
                valores = valores & "," & valor
            End If

        Loop

        If cont = 0 Then Throw New Exception("No se han definido campos")

        campos = campos & ")"
        valores = valores & ")"

        ' RespSql is set before executing, so a caller passing it by reference sees the statement
        ' even when execution throws.
        RespSql = "INSERT INTO " & Tabla & " " & campos & " " & "VALUES" & " " & valores

        Dim tmp = NoPreguntarVariables
        Try
            NoPreguntarVariables = True

            Dim NR = EjecutarSql(RespSql, False)

            If NR = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            NoPreguntarVariables = tmp
        End Try
    End Function
    Public Function RenumeraLineasTabla(
        TablaLin As String,
        CampoId As String,
        CampoLin As String,
        Id As String,
        Optional Condicion As String = "") As Integer
        Dim NF = 0

        Dim cmd As String = "SELECT " & CampoId & "," & CampoLin & " FROM " & TablaLin & " "
        If Id <> "" Then
            cmd &= " WHERE " & CampoId & "='" & Id.Replace("'", "''") & "' "
        End If
        If Condicion <> "" Then
            If Id = "" Then cmd &= " WHERE " Else cmd &= " AND "
            cmd &= Condicion
        End If

        ' Sorting by id and then line keeps each id's rows together and in ascending order. With
        ' distinct line numbers, a lowered number has already been vacated by an earlier row. So
        ' 1, 3, 7 become 1, 2, 3 without two rows sharing a number.
        cmd &= " ORDER BY " & CampoId & "," & CampoLin

        Dim dt = DataTable(cmd, Nothing, "Table", False)
        If dt Is Nothing Then Return 0

        Dim anterior = ""
        Dim nReal = 0, nNuevo As Integer
        Dim pendientes As New System.Collections.Generic.List(Of String)

        For Each r As DataRow In dt.Rows
            nReal += 1
            Dim id2 = r(0).ToString
            If id2 <> anterior Then
                nNuevo = 1
            Else
                nNuevo += 1
            End If
            ' A NULL line number makes CInt throw.
            Dim nAmodificar = CInt(r(1))
            If nAmodificar <> nNuevo Then
                cmd = "UPDATE " & TablaLin & " SET " & CampoLin & "=" & nNuevo.ToString & " WHERE " & CampoId & "='" & id2.Replace("'", "''") & "' AND " & CampoLin & "=" & nAmodificar.ToString
                ' A raised number may still belong to a later row of the id, so these updates run
                ' after the loop, last row first.
                If nNuevo > nAmodificar Then
                    pendientes.Insert(0, cmd)
                    anterior = id2
                    Continue For
                End If
                Dim RV = EjecutarSql(cmd, False)
                ' An update that touches no row throws. This method opens no transaction of its
                ' own, so earlier renumbering is not undone here.
                If RV = 0 Then
                    Throw New Exception("ERROR AL EJECUTAR " & cmd & vbNewLine & "Se alteraron " & RV.ToString & " registros")
                Else
                    NF += 1
                End If
            End If

            anterior = id2
        Next

        For Each cmdPendiente In pendientes
            Dim RV = EjecutarSql(cmdPendiente, False)
            If RV = 0 Then Throw New Exception("ERROR AL EJECUTAR " & cmdPendiente & vbNewLine & "Se alteraron " & RV.ToString & " registros")
            NF += 1
        Next

        dt.Clear()

        Return NF
    End Function
    Public Function DimeDescripcion(Tabla As String, CampoId As String, Id As Object, CampoDescripcion As String) As String
        Dim CampoId_Id As String

        Dim esString As Boolean

        ' Id must not be Nothing. Strings are quoted with doubled quotes; any other type is
        ' written with ToString and no quotes.
        If Id.GetType Is GetType(String) Then
            esString = True
        Else
            esString = False
        End If

        If Not esString Then
            CampoId_Id = CampoId & "=" & Id.ToString
        Else
            CampoId_Id = CampoId & "='" & Id.ToString.Replace("'", "''") & "'"
        End If

        Dim v = DimeValorCampos(CampoDescripcion, Tabla, CampoId_Id, "")

        ' No matching row gives "".
        If IsNothing(v) Then
            Return ""
        Else
            Return v(0).ToString
        End If
    End Function
    Public Function DimeIdParaNuevoRegistro(Tabla As String, Optional CampoId As String = "Id") As Integer
        ' The first row of the descending sort holds the highest id, so a highest id of 41 gives
        ' 42.
        Dim N = A_Integer(DimeValorCampo("SELECT " & CampoId & " FROM " & Tabla & " ORDER BY " & CampoId & " DESC"))
        Return N + 1
    End Function
    ''' <summary>
    ''' Rewrites every non-NULL value of Campo as Format(value, Formato), one UPDATE per row.
    ''' Returns the number of updates that affected rows.
    ''' </summary>
    Public Function AplicarFormatoAValoresDeCampo(
        ByRef Tabla As String,
        ByRef Campo As String,
        ByRef CamposIndice As String,
        ByRef Filtro As String,
        ByRef Formato As String) As Integer
        Dim NR As Integer
        Dim cadena As String = ""
        Dim Nuevo, NuevoFormateado As String
        Dim N, N1 As Integer
        Dim _Valor As Object
        Dim TipoYaConocido As System.Type = Nothing
        Dim NRAf As Integer
        Dim SeparadorDecimales As String = TallaVik.Extensiones.SYS_SeparadorDecimal

        Dim sqlSelect = "SELECT " & Campo & "," & CamposIndice & " FROM " & Tabla
        If Filtro <> "" Then sqlSelect &= " WHERE " & Filtro

        Dim dt = DataTable(sqlSelect, Nothing, "Table", False)

        For Each r As DataRow In dt.Rows
            ' Column count and the type of the formatted column come from the result's schema,
            ' which is the same for every row.
            If NR = 0 Then
                N = dt.Columns.Count - 1
                TipoYaConocido = dt.Columns(0).DataType
            End If
            ' NULL values are left untouched.
            If IsDBNull(r(0)) Then
                Continue For
            End If
            NuevoFormateado = Format(r(0), Formato)
            For N1 = 1 To N
                If N1 > 1 Then
                    cadena = cadena & " AND "
                Else
                    cadena = ""
                End If
                ' Each row is located by its index columns. NULL becomes IS NULL, text is quoted
                ' with doubled quotes, dates go through SQL.A_Fecha, and anything else is written
                ' with ToString.
                cadena = cadena & dt.Columns(N1).ColumnName
                _Valor = r(N1)
                If IsDBNull(_Valor) Then
                    cadena = cadena & " IS NULL "
                Else
                    Dim TipoActual As String = dt.Columns(N1).DataType.ToString.ToUpper
                    If TipoActual = "SYSTEM.STRING" Then
                        cadena = cadena & "='" & _Valor.ToString.Replace("'", "''") & "' "
                    ElseIf TipoActual = "SYSTEM.DATETIME" Then
                        cadena = cadena & "=" & SQL.A_Fecha(CDate(_Valor), True) & " "
                    Else
                        Dim ValorClave As String = _Valor.ToString
                        If SeparadorDecimales <> "." Then
                            ValorClave = ValorClave.Replace(".", "")
                            ValorClave = ValorClave.Replace(SeparadorDecimales, ".")
                        End If
                        cadena = cadena & "=" & ValorClave & " "
                    End If
                End If
            Next N1

            Dim sql2 = "UPDATE " & Tabla & " SET " & Campo & "="

            ' A format that yields an empty string stores NULL.
            If NuevoFormateado = "" Then
                sql2 = sql2 & "NULL "
            Else
                Select Case TipoYaConocido.ToString.ToUpper
                    Case "SYSTEM.STRING"
                        sql2 = sql2 & "'" & NuevoFormateado.Replace("'", "''") & "' "
                    Case "SYSTEM.DATETIME"
                        sql2 = sql2 & SQL.A_Fecha(DateValue(NuevoFormateado), False) & " "
                    Case Else
                        ' Numeric values are sent with "." as the decimal point. Thousands dots
                        ' are removed and the local separator is replaced, so with "," as
                        ' separator "1.234,50" becomes "1234.50".
                        If SeparadorDecimales <> "." Then
                            NuevoFormateado = NuevoFormateado.Replace(".", "")
                            NuevoFormateado = NuevoFormateado.Replace(SeparadorDecimales, ".")
                        End If
                        sql2 = sql2 & NuevoFormateado & " "
                End Select
            End If

            sql2 = sql2 & " WHERE " & cadena

            NRAf = EjecutarSql(sql2, False)
            ' Any non-zero row count adds one to the result. Zero throws, stopping the run after
            ' earlier updates have already been applied.
            If NRAf Then
                NR += 1
                sql2 = ""
            Else
                Throw New Exception("FALLO AL EJECUTAR:" & vbNewLine & sql2 & vbNewLine & NRAf & " REGISTROS AFECTADOS")
            End If
        Next

        Return NR
    End Function
    ''' <summary>
    ''' Traspasa registros de una tabla a otra, ambas deben ser de la misma estructura a no ser que se definan específicamente los campos. Si son tablas de varios niveles (cabecera y líneas, Cab y CabLin por ejemplo) los campos del nivel Cab deben apuntar a CabLin por nombre.
    ''' La sql creada al final sería: INSERT INTO TablaDestino(CampoD1,CampoD2) SELECT CampoO1,CampoO2 FROM TablaOrigen WHERE condición=Cond
    ''' Para traspasar todos los registros de la tabla origen hay que dejar la condición vacía.
    ''' </summary>
    ''' <param name="CampoFechaAMarcarEnOrigen">En el caso de que se quiera indicar la fecha en la que se han traspasado los datos de una tabla a otra dejar este campo relleno con el campo al que de deba cargar la fecha.</param>
    ''' <param name="NRAf">Array donde devolverá los registros afectados por cada tabla. Si no se van a necesitar pases Nothing</param>
    ''' <remarks>
    ''' Las tablas separadas por niveles deben terminar la primera por i y la segunda por ri.
    ''' 	Ejemplo:
    ''' 	"FactCabi" y "FactiCabi"
    ''' 	"FactCabri" y "FactriCabi"
    ''' </remarks>
    Public Function TraspasarAOtraTabla(TablasOrigenTab As String, TablasDestinoTab As String, Condicion As String, Optional CamposOrigen As String = "*", Optional CamposDestino As String = "", Optional BorrarOrigen As Boolean = False, Optional CampoFechaAMarcarEnOrigen As String = "", Optional ByRef NRAf() As Integer = Nothing) As Boolean
        ' Origin and destination tables are tab-separated lists paired by position. Both lists
        ' must have the same count.
        Dim TablasOrigen = TablasOrigenTab.Split(vbTab)
        Dim TablasDestino = TablasDestinoTab.Split(vbTab)
        Dim UF = TablasOrigen.GetUpperBound(0)
        If TablasDestino.GetUpperBound(0) <> UF Then Throw New Exception("TABLAS DESTINO INCORRECTAS")
        ' NRAf is reallocated with one entry per table pair and receives the rows inserted into
        ' each destination.
        ReDim NRAf(UF)
        If Condicion <> "" Then Condicion = " WHERE " & Condicion
        ' Inserts, deletes and date marking share one transaction. Finally commits when no
        ' exception occurred and rolls back otherwise. The exception is not rethrown, so the
        ' caller only sees False.
        Transaccion("B")
        Dim cmd As String

        Dim err = False

        Try
            If CamposDestino = "*" Then CamposDestino = ""
            If CamposDestino <> "" Then CamposDestino = "(" & CamposDestino & ")"
            For n = 0 To UF
                ' The same source field list and condition are applied to every table pair.
                cmd = "INSERT INTO " & TablasDestino(n) & CamposDestino & " SELECT " & CamposOrigen & " FROM " & TablasOrigen(n) & Condicion
                NRAf(n) = EjecutarSql(cmd, False)
            Next n
            If BorrarOrigen Then
                ' Deletes run in the reverse of the insert order. Tables listed later, such as the
                ' line tables of a header listed first, lose their rows before the rows they
                ' depend on.
                For n = UF To 0 Step -1
                    cmd = "DELETE FROM " & TablasOrigen(n) & Condicion
                    EjecutarSql(cmd, False)
                Next n
            End If
            ' Only the first origin table gets the transfer date, filtered by the same condition.
            ' If BorrarOrigen is set, those rows have already been deleted.
            If CampoFechaAMarcarEnOrigen <> "" Then
                cmd = "UPDATE " & TablasOrigen(0) & " SET " & CampoFechaAMarcarEnOrigen & "=" & SQL.A_Fecha(Now, True) & Condicion
                EjecutarSql(cmd, False)
            End If

            Return Not err
        Catch ex As Exception
            err = True
            Return False
        Finally
            If err Then
                Transaccion("R")
            Else
                Transaccion("C")
            End If
        End Try
    End Function
#End Region
    <Serializable>
    Partial Public Class __Info
        Dim _db As __DB

        Sub New(db_ As __DB)
            _db = db_
        End Sub

        ''' <summary>
        ''' Devuelve un objeto DefCampo que se usará para definir los campos de una tabla.
        ''' </summary>
        ''' <param name="valoresPosibles">Es la lista de valores, separados por línea, que admitirá este campo.</param>
        ''' <param name="valorDefecto">Es el valor por defecto del campo.</param>
        ''' <param name="tipoEditor">Es el tipo de editor que debe salir al modificar el campo. Los interesantes son "Fichero", para que aparezca una caja de texto con un botón que lanzará la ventana de selección de ficheros, o "Combo", con los que se permite escoger entre los que admita o se muestren en el listado si está definido el objeto Items con algo cargado. Al usar Items pondría en tipoEditor "Items".</param>
        ''' <param name="sql">Campos en "sql" para ejecutar una consulta y obtener los Itmes al entrar en modificar un registro.</param>
        ''' <param name="sqlSelectName">Se usa para definir la propiedad selectName al usar campos en sql.</param>
        Public Function defCampo(campo As String,
            titulo As String,
            descripcion As String,
            dataType As String,
            Optional longitud As Integer = 0,
            Optional precision As Integer = 0,
            Optional escala As Integer = 0,
            Optional tab As String = "",
            Optional grupo As String = "",
            Optional admiteNulos As Boolean = True,
            Optional valoresPosibles As String = "",
            Optional valorDefecto As String = "",
            Optional tipoEditor As String = "",
            Optional sql As String = "",
            Optional sqlSelectName As String = "",
            Optional maestroCampoId As String = "",
            Optional maestroCampoCodigo As String = "",
            Optional maestroTabla As String = "",
            Optional maestroCampoDescripcion As String = "",
            Optional maestroFiltro As String = "",
            Optional esClave As Boolean = False,
            Optional esIdentidad As Boolean = False,
            Optional esUnico As Boolean = False,
            Optional soloLectura As Boolean = False) As __Info.DefCampos

            ' Uses the owning connection's type; the shared version takes it as an argument.
            Return __defCampo(campo, titulo, descripcion, dataType, _db.TipoConexion, longitud, precision, escala, tab, grupo, admiteNulos, valoresPosibles, valorDefecto, tipoEditor, sql, sqlSelectName, maestroCampoId, maestroCampoCodigo, maestroTabla, maestroCampoDescripcion, maestroFiltro, esClave, esIdentidad, esUnico, soloLectura)
        End Function
        ''' <param name="tipoConexion">Usar TiposConexion.Ninguno para que coja el tipo de la conexión activa. Es sólo para Gestor.Ver_DefCampos, (Web)SqlSelect.Aplicar_DefCampos.</param>
        Public Shared Function __defCampo(campo As String,
            titulo As String,
            descripcion As String,
            dataType As String,
            tipoConexion As TiposConexion,
            Optional longitud As Integer = 0,
            Optional precision As Integer = 0,
            Optional escala As Integer = 0,
            Optional tab As String = "",
            Optional grupo As String = "",
            Optional admiteNulos As Boolean = True,
            Optional valoresPosibles As String = "",
            Optional valorDefecto As String = "",
            Optional tipoEditor As String = "",
            Optional sql As String = "",
            Optional sqlSelectName As String = "",
            Optional maestroCampoId As String = "",
            Optional maestroCampoCodigo As String = "",
            Optional maestroTabla As String = "",
            Optional maestroCampoDescripcion As String = "",
            Optional maestroFiltro As String = "",
            Optional esClave As Boolean = False,
            Optional esIdentidad As Boolean = False,
            Optional esUnico As Boolean = False,
            Optional soloLectura As Boolean = False) As __Info.DefCampos

            Dim o As New __Info.DefCampos
            o.campo = campo
            o.titulo = titulo
            o.descripcion = descripcion
            o.dataType = dataType
            ' The Oracle flag decides which SQL type names are produced.
            o.tipoSQL = Datos.TipoSqlDadoDataType(dataType, longitud, precision, escala, If(tipoConexion = TiposConexion.Oracle, True, False), o.tipoBasico)
            o.longitud = longitud
            o.precision = precision
            o.escala = escala
            o.tab = tab
            o.grupo = grupo
            o.admiteNulos = admiteNulos
            o.valoresPosibles = valoresPosibles
            o.valorDefecto = valorDefecto
            o.tipoEditor = tipoEditor
            o.sql = sql
            o.sqlSelectName = sqlSelectName
            o.maestroCampoId = maestroCampoId
            o.maestroCampoCodigo = maestroCampoCodigo
            o.maestroTabla = maestroTabla
            o.maestroCampoDescripcion = maestroCampoDescripcion
            o.maestroFiltro = maestroFiltro
            o.esClave = esClave
            o.esIdentidad = esIdentidad
            o.esUnico = esUnico
            o.soloLectura = soloLectura
            Return o
        End Function
        Public ReadOnly Property Database As String
            Get
                ' Every engine except StrWS opens a real connection on each read.
                Select Case _db.TipoConexion
                    Case TiposConexion.OleDB

                        Using cn As New OleDb.OleDbConnection(_db.CnxCadenaCompleta)
                            cn.Open()
                            Database = cn.Database
                            cn.Close()
                        End Using
                    Case TiposConexion.SQL

                        Using cn As New SqlClient.SqlConnection(_db.CnxCadenaCompleta)
                            cn.Open()
                            Database = cn.Database
                            cn.Close()
                        End Using
                    Case TiposConexion.ODBC

                        Using cn As New Odbc.OdbcConnection(_db.CnxCadenaCompleta)
                            cn.Open()
                            Database = cn.Database
                            cn.Close()
                        End Using
                    Case TiposConexion.Oracle

                        Using cn As New OracleClient.OracleConnection(_db.CnxCadenaCompleta)
                            cn.Open()
                            Database = cn.Database
                            cn.Close()
                        End Using
                    Case TiposConexion.MySql

                        Using cn As New MySql.Data.MySqlClient.MySqlConnection(_db.CnxCadenaCompleta)
                            cn.Open()
                            Database = cn.Database
                            cn.Close()
                        End Using
                    Case TiposConexion.StrWS
                        ' The connection string is upper-cased, so the name comes back in upper
                        ' case. The appended ";" ends the last key, so "Server=x;Database=Ventas"
                        ' gives "VENTAS".
                        Dim cc = _db.CnxCadenaCompleta.ToUpper.Trim & ";"
                        If InStr(cc, "DATABASE=", vbTextCompare) > 0 Then
                            Database = TallaVik.Extensiones.STR_TextoEntreTexto(cc, "DATABASE=", ";", 0)
                        Else
                            Database = ""
                        End If
                    Case TiposConexion.SQLite

                        Using cn As New System.Data.SQLite.SQLiteConnection(_db.CnxCadenaCompleta)
                            cn.Open()
                            Database = cn.Database
                            cn.Close()
                        End Using
                    Case Else
                        Database = ""
                End Select
            End Get
        End Property
        Public Function DimeDataType(Tabla As String,
                                        Campo As String,
                                    Optional ByRef respTipoBasico As Datos.TiposBasicos = Datos.TiposBasicos.Otro,
                                    Optional ByRef RespTamanoCampo As Integer = 0,
                                    Optional DT_Schema As DataTable = Nothing,
                                    Optional ByRef tipoSql As String = "",
                                    Optional ByRef respPrecision As Integer = 0,
                                    Optional ByRef respEscala As Integer = 0,
                                    Optional ByRef respEsClave As Boolean = False,
                                    Optional ByRef respEsIdentidad As Boolean = False,
                                    Optional ByRef respEsUnico As Boolean = False,
                                    Optional ByRef respAdmiteNulos As Boolean = False) As String
            Try
                Dim ok As Boolean = False
                Dim resp As DataRow = Nothing

                ' A supplied schema is searched by column name, ignoring case.
                If DT_Schema Is Nothing Then
                    ok = False
                Else
                    For Each r As DataRow In DT_Schema.Rows
                        If r("ColumnName").ToString.ToUpper = Campo.ToUpper Then
                            resp = r
                            ok = True
                            Exit For
                        End If
                    Next
                End If

                If Not ok Then
                    Try
                        ' Otherwise the schema is read from a query on the column. Any error there
                        ' is ignored, so an unknown column returns "".
                        DT_Schema = _db.DimeSchemaTable("SELECT " & Campo & " FROM " & Tabla)
                        If DT_Schema IsNot Nothing Then
                            resp = DT_Schema.Rows(0)
                            ok = True
                        End If
                    Catch ex As Exception
                    End Try
                End If

                If Not resp Is Nothing Then
                    Dim longDataType As String = resp("DataType").ToString
                    RespTamanoCampo = _db.A_Integer(resp("ColumnSize"))
                    respPrecision = _db.A_Integer(resp("NumericPrecision"))
                    respEscala = _db.A_Integer(resp("NumericScale"))
                    respEsClave = _db.A_Boolean(resp("IsKey"))
                    respEsUnico = _db.A_Boolean(resp("IsUnique"))
                    Select Case _db.TipoConexion
                        ' SQL Server reports IsIdentity. Other providers use IsAutoIncrement, and
                        ' a provider without that column gives False.
                        Case TiposConexion.SQL
                            respEsIdentidad = _db.A_Boolean(resp("IsIdentity"))
                        Case Else
                            Try
                                respEsIdentidad = _db.A_Boolean(resp("IsAutoIncrement"))
                            Catch
                                respEsIdentidad = False
                            End Try
                    End Select
                    respAdmiteNulos = _db.A_Boolean(resp("AllowDBNull"))

                    Dim usa_tipos_oracle = _db.UsarTiposOracle
                    Try
                        ' DataType holds the .NET type, which is the same for varchar and
                        ' nvarchar. The provider's nvarchar name is kept so Unicode text can be
                        ' told apart.
                        If Not usa_tipos_oracle Then
                            Dim t As String = resp("DataTypeName").ToString
                            If t.ToLower = "nvarchar" Then longDataType = t
                        End If
                    Catch
                    End Try

                    tipoSql = Datos.TipoSqlDadoDataType(longDataType, RespTamanoCampo, respPrecision, respEscala, usa_tipos_oracle, respTipoBasico)
                    Return longDataType
                End If

                Return ""
            Catch ex As Exception
                ' Errors are wrapped with the table and field in the message and the original kept
                ' as the inner exception.
                Throw New Exception("Función: DimeTipoCampo(" & Tabla & "," & Campo & ")", ex)
            End Try
        End Function

    End Class

End Class
