' Builds and runs SQL for the __DB class: it turns field/value pairs into SQL literals, issues
' UPDATE, INSERT ... SELECT, row-by-row INSERT and CREATE TABLE statements, moves a document's
' header and line rows between tables inside one transaction, and writes DataSet or query results
' to XML files. Field/value pairs arrive either as CampoValor arrays or as parallel Campos/Valores
' arrays. CV_Cargar converts the first form into the second, and the __CV_Incrementar overloads
' grow both forms. CV_Formatear and FormatoSql then turn each value into a literal, using the
' column type that Info.DimeDataType reports. Option Compare Text makes the string = and <> tests
' and the Select Case matches case-insensitive, and Option Strict Off lets Integer results from
' EjecutarSql be tested directly as Booleans.
Option Compare Text
Option Strict Off
Imports TallaVik.Extensiones
Imports System.ComponentModel
Imports System.Text

Partial Public Class __DB

    ''' <summary>
    ''' Connection kind that ComprobarFormatoFechas reads to pick the date column type;
    ''' InstruccionSql_CreateTable reads the TipoConexion property instead.
    ''' </summary>
    Private _tipoConexion As TiposConexion

#Region "Exportar e importar un DataSet a XML"

    ''' <summary>
    ''' Genera un archivo XML con el contenido de un DataSet
    ''' </summary>
    Public Function XML_GeneraArchivo(ByVal DS As DataSet, ByVal Archivo As String, Optional ByVal Reemplazar As Boolean = False,
                                Optional ByVal Anexar As Boolean = False, Optional ByVal SoloEstructura As Boolean = False) As Boolean
        Dim Contenido As String

        ' An empty result from XML_DimeContenido means there is nothing to write, so the method
        ' returns False without touching the file.
        Contenido = XML_DimeContenido(DS, SoloEstructura)
        If Contenido <> "" Then
            ' Writing over an existing file needs Reemplazar or Anexar; with both False, an
            ' existing path raises an exception instead of being replaced.
            If Reemplazar = False And Anexar = False Then
                If System.IO.File.Exists(Archivo) Then
                    Throw New Exception("El archivo ya existe: " & Archivo)
                End If
            End If
            If Contenido <> "" Then
                ' The second StreamWriter argument is the append flag, so Anexar adds to the end
                ' of the file and otherwise the file is truncated; the text is written as UTF-16
                ' (Encoding.Unicode) followed by a line break.
                Using oFrN As New System.IO.StreamWriter(Archivo, Anexar, System.Text.Encoding.Unicode)
                    oFrN.WriteLine(Contenido)
                    oFrN.Close()
                End Using
            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Genera un archivo XML con el resultado de una instrucción SQL
    ''' </summary>
    Public Function XML_GeneraArchivo(ByVal InstruccionSQL As String, ByVal NombreTabla As String, ByVal Archivo As String,
                                Optional ByVal Reemplazar As Boolean = False, Optional ByVal Anexar As Boolean = False,
                                Optional ByVal SoloEstructura As Boolean = False) As Boolean

        Dim Contenido As String

        ' Same flow as the DataSet overload, except that the XML comes from running InstruccionSql
        ' into a table named NombreTabla.
        Contenido = XML_DimeContenido(InstruccionSQL, NombreTabla, SoloEstructura)
        If Contenido <> "" Then
            If Reemplazar = False And Anexar = False Then
                If System.IO.File.Exists(Archivo) Then
                    Throw New Exception("El archivo ya existe: " & Archivo)
                End If
            End If
            Using oFrN As New System.IO.StreamWriter(Archivo, Anexar, System.Text.Encoding.Unicode)
                oFrN.WriteLine(Contenido)
                oFrN.Close()
            End Using
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "Concretar campos y valores"

    ''' <summary>
    ''' Formatea un array de campos en el formato de consulta
    ''' </summary>
    Public Function CV_Formatear(ByVal Tabla As String, ByVal Campos() As String, ByVal Valores() As Object, Optional dtSchema As DataTable = Nothing) As String()
        ' Returns one SQL literal per input position, kept aligned with Campos so callers can
        ' index both arrays with the same I. A blank field name yields "" at its position, and
        ' Actualizar later skips that position together with the field.
        Dim I As Integer, NumA As Integer
        Dim Campo As String, Valor As String
        Dim sFormateados() As String, J As Integer

        Try
            NumA = Campos.GetUpperBound(0)
            ' Both arrays must share the same upper bound; for example, three fields with two
            ' values throw before anything is formatted.
            If Valores.GetUpperBound(0) <> NumA Then
                Throw New Exception("Los arrays de campos y valores no tienen el mismo tamaño")
            End If

            J = 0
            ReDim sFormateados(NumA)
            For I = 0 To NumA
                Campo = Campos(I)
                Valor = ""
                If Campo <> "" Then
                    Valor = FormatoSql(Tabla, Campo, Valores(I), dtSchema)
                    J = J + 1
                End If
                sFormateados(I) = Valor
            Next I
            CV_Formatear = sFormateados
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Splits CampoValor entries into parallel Campos and Valores arrays of the same length, index
    ''' for index. An empty input gives empty outputs (upper bound -1). Whenever it returns, it
    ''' returns True, so the If tests in callers always pass.
    ''' </summary>
    Public Function CV_Cargar(ByVal CamposValores() As CampoValor, ByRef Campos() As String, ByRef Valores() As Object) As Boolean
        Dim I As Integer, NumA As Integer

        NumA = CamposValores.GetUpperBound(0)
        ReDim Campos(NumA)
        ReDim Valores(NumA)
        For I = 0 To NumA
            Campos(I) = CamposValores(I).Campo
            Valores(I) = CamposValores(I).Valor
        Next I

        CV_Cargar = True
    End Function

    Public Function CV_Incrementar(ByRef CamposValores() As CampoValor, ByVal Campo_Valor As CampoValor, Optional Posicion As Integer = -1) As Boolean
        ' The instance CV_Incrementar overloads, and the shared overloads that take a whole
        ' CampoValor, only unpack it and forward to the shared workers below, so all growth rules
        ' live there.
        Return __CV_Incrementar(CamposValores, Campo_Valor.Campo, Campo_Valor.Valor, Posicion)
    End Function
    Public Shared Function __CV_Incrementar(ByRef CamposValores() As CampoValor, ByVal Campo_Valor As CampoValor, Optional Posicion As Integer = -1) As Boolean
        Return __CV_Incrementar(CamposValores, Campo_Valor.Campo, Campo_Valor.Valor, Posicion)
    End Function

    Public Function CV_Incrementar(ByRef CamposValores() As CampoValor, ByVal Campo As String, ByVal Valor As Object, Optional Posicion As Integer = -1) As Boolean
        Return __CV_Incrementar(CamposValores, Campo, Valor, Posicion)
    End Function

    Public Function CV_Incrementar(ByRef Campos() As String, ByRef Valores() As Object, ByVal Campo_Valor As CampoValor, Optional ByVal Posicion As Integer = -1, Optional ByVal valorActual As Object = Nothing) As Boolean
        Return __CV_Incrementar(Campos, Valores, Campo_Valor.Campo, Campo_Valor.Valor, Posicion, valorActual)
    End Function
    Public Shared Function __CV_Incrementar(ByRef Campos() As String, ByRef Valores() As Object, ByVal Campo_Valor As CampoValor, Optional ByVal Posicion As Integer = -1, Optional ByVal valorActual As Object = Nothing) As Boolean
        Return __CV_Incrementar(Campos, Valores, Campo_Valor.Campo, Campo_Valor.Valor, Posicion, valorActual)
    End Function

    Public Function CV_Incrementar(ByRef Campos() As String, ByRef Valores() As Object, ByVal Campo As String, ByVal Valor As Object, Optional ByVal Posicion As Integer = -1, Optional ByVal valorActual As Object = Nothing) As Boolean
        Return __CV_Incrementar(Campos, Valores, Campo, Valor, Posicion, valorActual)
    End Function

    ''' <summary>
    ''' Adds a pair to a CampoValor array, at the end by default or at Posicion. Unlike the
    ''' parallel-array worker, it does not turn DateTime.MinValue into NULL.
    ''' </summary>
    Public Shared Function __CV_Incrementar(ByRef CamposValores() As CampoValor, ByVal Campo As String, ByVal Valor As Object, Optional Posicion As Integer = -1, Optional ByVal valorActual As Object = Nothing) As Boolean
        Dim Avanzado As Integer

        ' When valorActual is given and the value is unchanged, nothing is stored but True is
        ' still returned. The NULL marker counts as unchanged against a DBNull current value; any
        ' other value is compared with Equals.
        If Not valorActual Is Nothing Then
            If Valor Is "NULL" Then
                If Microsoft.VisualBasic.IsDBNull(valorActual) Then Return True
            Else
                If Valor.Equals(valorActual) Then Return True
            End If
        End If

        ' A Nothing array is created with one slot, so the first pair lands at index 0.
        If CamposValores Is Nothing Then
            ReDim CamposValores(0)
            Avanzado = 0
        Else
            Avanzado = CamposValores.GetUpperBound(0) + 1
        End If

        ' An explicit Posicion overwrites that slot, or grows the array when it is past the end;
        ' for example, with upper bound 2 and Posicion 5 the array grows to bound 5 and slots 3
        ' and 4 keep their default.
        If Posicion >= 0 Then Avanzado = Posicion
        If CamposValores.GetUpperBound(0) < Avanzado Then
            ReDim Preserve CamposValores(Avanzado)
        End If

        CamposValores(Avanzado).Campo = Campo
        CamposValores(Avanzado).Valor = Valor

        Return True
    End Function
    ''' <summary>
    ''' Incrementar los campos y los valores
    ''' </summary>
    Public Shared Function __CV_Incrementar(ByRef Campos() As String, ByRef Valores() As Object, ByVal Campo As String, ByVal Valor As Object, Optional ByVal posicion As Integer = -1, Optional ByVal valorActual As Object = Nothing) As Boolean
        ' Keeps Campos and Valores the same length by always resizing them together.
        Dim Avanzado As Integer

        ' DateTime.MinValue is treated as no date and stored as the text NULL, which FormatoSql
        ' later emits as the SQL NULL keyword.
        If TypeOf Valor Is DateTime Then
            If CDate(Valor) = DateTime.MinValue Then
                Valor = "NULL"
            End If
        End If

        ' With a current value supplied, an unchanged value is not added. The NULL marker matches
        ' a DBNull current value, and Object.Equals also accepts a Nothing new value.
        If Not valorActual Is Nothing Then
            If Valor Is "NULL" Then
                If Microsoft.VisualBasic.IsDBNull(valorActual) Then Return True
            Else
                If Object.Equals(Valor, valorActual) Then Return True
            End If
        End If

        If Campos Is Nothing Then
            ReDim Campos(0)
            ReDim Valores(0)
            Avanzado = 0
        Else
            Avanzado = Campos.GetUpperBound(0) + 1
        End If

        ' Example: arrays with bound 1 get the new pair at index 2, while Posicion 4 on the same
        ' arrays grows both to bound 4. That leaves indexes 2 and 3 with a Nothing field name,
        ' which CV_Formatear and Actualizar treat as blank and skip.
        If posicion >= 0 Then Avanzado = posicion
        If Campos.GetUpperBound(0) < Avanzado Then
            ReDim Preserve Campos(Avanzado)
            ReDim Preserve Valores(Avanzado)
        End If

        Campos(Avanzado) = Campo
        Valores(Avanzado) = Valor

        Return True
    End Function

    ''' <summary>
    ''' Returns the Integer produced by the parallel-array NuevoRegistro overload for this table and
    ''' autonumber field; because CV_Cargar always returns True, that call is always made.
    ''' </summary>
    Public Function NuevoRegistro(ByVal tabla As String, ByVal campoAutonumerico As String, ByVal camposValores() As CampoValor, Optional dtSchema As DataTable = Nothing, Optional ByVal setIdentityInsertON As Boolean = False) As Integer
        Dim Campos() As String, Valores() As Object

        If CV_Cargar(camposValores, Campos, Valores) Then
            Return NuevoRegistro(tabla, campoAutonumerico, Campos, Valores, dtSchema, setIdentityInsertON)
        End If
    End Function

    Public Function NuevoRegistro(ByVal tabla As String, ByVal camposValores() As CampoValor, Optional dtSchema As DataTable = Nothing) As Boolean
        Dim Campos() As String, Valores() As Object

        If CV_Cargar(camposValores, Campos, Valores) Then
            Return NuevoRegistro(tabla, Campos, Valores, dtSchema)
        End If
    End Function

#End Region

#Region "Gestión de campos sql"

    ''' <summary>
    ''' Converts one value into a SQL literal for tabla.campo, choosing the form from the basic type
    ''' and the .NET type name that Info.DimeDataType reports; dtSchema is passed through to that
    ''' call.
    ''' </summary>
    Public Function FormatoSql(ByVal tabla As String, ByVal campo As String, ByVal valor As Object, Optional dtSchema As DataTable = Nothing) As String
        Dim ValorSql As String
        Dim Long_As As Integer
        Dim Tipo As Datos.TiposBasicos
        Dim TipoDato As String

        ' A blank field name yields an empty literal, matching the blank slots that CV_Formatear
        ' keeps.
        If campo = "" Then Return ""

        ' Si el valor es nulo o es una Instrucción de valor nulo (NULL)
        If valor Is Nothing OrElse valor.ToString.ToUpper = "NULL" OrElse IsDBNull(valor) OrElse valor.ToString = "" Then
            Return "NULL"
        End If

        Long_As = 0

        TipoDato = Info.DimeDataType(tabla, campo, Tipo, Long_As, dtSchema)
        Select Case Tipo
            Case Datos.TiposBasicos.Numero
                If IsNumeric(valor) Then
                    Select Case TipoDato.ToUpper
                        Case "System.Int32".ToUpper
                            ' Integer.MaxValue in an Int32 column and Long.MaxValue in an Int64
                            ' column act as null sentinels and become NULL. Any other number goes
                            ' through SQL.A_Numero as a Double; for example, "42" becomes
                            ' A_Numero(42.0).
                            If CInt(valor) = Integer.MaxValue Then Return "NULL"
                        Case "System.Int64".ToUpper
                            If CLng(valor) = Long.MaxValue Then Return "NULL"
                    End Select
                    Return SQL.A_Numero(CDbl(valor))
                Else
                    ' Non-numeric input for a numeric column raises an error rather than being
                    ' quoted.
                    Throw New Exception("El valor para el campo " & campo & " no es numérico: " & valor.ToString)
                End If

            Case Datos.TiposBasicos.Fecha
                If IsDate(valor) Then
                    ' DateTime.MaxValue is the date null sentinel. Text that is not a date is
                    ' returned exactly as written, without quotes.
                    If CDate(valor) = DateTime.MaxValue Then Return "NULL"
                    Return SQL.A_Fecha(CDate(valor), True)
                Else
                    Return valor.ToString
                End If

            Case Datos.TiposBasicos.Boleano
                If valor.ToString = "" Then
                    Return "0"
                Else
                    ' Only the first character decides: 1, V, T or S in any case give 1, and
                    ' everything else gives 0. For example, "Sí" gives 1 and "No" gives 0.
                    Select Case valor.ToString.Substring(0, 1).ToUpper
                        Case "1", "V", "T", "S"
                            Return "1"
                        Case Else
                            Return "0"
                    End Select
                End If

            Case Datos.TiposBasicos.Unicode
                ' Unicode columns get N in front of the quoted text unless PonComillas itself
                ' returned NULL, so the literal becomes N followed by whatever PonComillas
                ' produced.
                ValorSql = SQL.PonComillas(valor.ToString)
                If ValorSql.ToUpper = "NULL" Then
                    Return ValorSql
                Else
                    Return "N" & ValorSql
                End If

            Case Else
                ' All other types, including plain text, are quoted through SQL.PonComillas.
                Return SQL.PonComillas(valor.ToString)
        End Select
    End Function

    ''' <summary>
    ''' Recortar un valor dentro de un campo sql para que no supere su longitud
    ''' </summary>
    Public Function ValorCampoRecortado(ByVal tabla As String, ByVal campo As String, ByVal valorTexto As String, ByVal dtSchema As DataTable) As String
        ' Cuts text to the declared column length for Texto and Unicode columns. A length of zero
        ' or less is taken as unlimited, and other types pass through unchanged. For example, a
        ' length of 10 and a 15-character value return the first 10 characters.
        Dim Long_As As Integer
        Dim Tipo As Datos.TiposBasicos
        Dim Caracteres As Integer

        ' Nothing, empty and whitespace-only values are returned untouched, without querying the
        ' column type.
        If String.IsNullOrWhiteSpace(valorTexto) Then Return valorTexto

        With Me
            .Info.DimeDataType(tabla, campo, Tipo, Long_As, dtSchema)
            Select Case Tipo
                Case Datos.TiposBasicos.Texto, Datos.TiposBasicos.Unicode
                    If Long_As <= 0 Then Return valorTexto

                    Caracteres = valorTexto.Length
                    If Caracteres <= Long_As Then Return valorTexto

                    Return valorTexto.Substring(0, Long_As)
                Case Else
                    Return valorTexto
            End Select
        End With
    End Function

#End Region

#Region "Operaciones con tablas"

    ''' <summary>
    ''' Copies rows with a single INSERT INTO ... SELECT and returns the EjecutarSql result. Without
    ''' preset fields it selects *, so source and target must line up column by column. Otherwise
    ''' the column list is built from the source table, with some fields excluded and others
    ''' replaced by fixed values.
    ''' </summary>
    Public Function ClonarRegistros(ByVal tablaOrigen As String,
                                    ByVal tablaDestino As String,
                                    ByVal condicionOrigen As String,
                                    ByVal campoTabValorPrefijado As String,
                                    Optional ByVal camposExcluir As String = "") As Integer
        Dim Origen As String, Destino As String
        Dim CE() As String, CD() As String
        Dim PosCE As Integer
        Dim I As Integer
        Dim sSql As String
        Dim Resp As Integer
        Dim Formateado As String

        If campoTabValorPrefijado = "" Then
            Origen = "*"
        Else
            ' CE and CD are used from index 1, because PosCE is increased before each use. They
            ' start at bound 1 and grow by one from the second pair on; for example, the third
            ' pair makes PosCE 3 and resizes both arrays to bound 3.
            ReDim CE(1) : ReDim CD(1)
            ' The loop ends only once campoTabValorPrefijado is empty; each pass reads CE and then
            ' CD through Datos.VCad with a tab separator.
            Do While campoTabValorPrefijado <> ""
                PosCE = PosCE + 1
                If PosCE >= CE.GetUpperBound(0) And PosCE > 1 Then
                    ReDim Preserve CE(PosCE) : ReDim Preserve CD(PosCE)
                End If
                CE(PosCE) = Datos.VCad(campoTabValorPrefijado, vbTab)
                CD(PosCE) = Datos.VCad(campoTabValorPrefijado, vbTab)
                If Destino <> "" Then Destino = Destino & ","
                Destino = Destino & CE(PosCE)
            Loop

            ' The field list is wrapped in commas and upper-cased so each Replace below matches
            ' whole names only, because String.Replace is case-sensitive and ignores Option
            ' Compare. For example, ,ID,NOMBRE,FECHA, with NOMBRE excluded becomes ,ID,FECHA,.
            Origen = "," & Info.DimeCamposTablaSepComas(tablaOrigen, "") & ","
            Origen = Origen.ToUpper
            If camposExcluir <> "" Then
                camposExcluir = camposExcluir.ToUpper
                For Each Campo As String In camposExcluir.Split(","c)
                    If Campo <> "" Then
                        Origen = Origen.Replace("," & Campo & ",", ",")
                    End If
                Next
            End If
            For I = 1 To PosCE
                ' Each preset field is replaced in place by its value, formatted for the target
                ' column and aliased with the field name, so the SELECT keeps the source column
                ' order.
                Formateado = Info.FormateaValor(tablaDestino, CE(I), CD(I)) & " AS "
                Formateado = Formateado & CE(I).ToUpper
                Origen = Origen.Replace("," & CE(I).ToUpper & ",", "," & Formateado & ",")
            Next I

            ' Strips the guard commas added above before the list goes into the SELECT.
            Origen = Origen.Substring(1) : Origen = Origen.Substring(0, Origen.Length - 1)
        End If

        sSql = "INSERT INTO " & tablaDestino & " SELECT " & Origen & " FROM " & tablaOrigen
        If condicionOrigen <> "" Then
            sSql = sSql & " WHERE " & condicionOrigen
        End If

        Resp = EjecutarSql(sSql)
        Return Resp
    End Function

    ''' <summary>
    ''' Moves one document, selected by CampoClave = CodDoc, inside a single transaction. The header
    ''' is copied first, then each line table at the same index in TablasLOri and TablasLDes, and
    ''' finally the origin header rows are deleted. Any failure rolls everything back and adds a
    ''' line to log when one is supplied.
    ''' </summary>
    Public Function MoverDocumentoDeTablas(ByVal CodDoc As String,
                                           ByVal CampoClave As String,
                                           ByVal TablaCOri As String,
                                           ByVal TablasLOri() As String,
                                           ByVal TablaCDes As String,
                                           ByVal TablasLDes() As String,
                                           Optional ByRef log() As String = Nothing) As Boolean
        Dim Condicion As String
        Dim Resp() As Integer
        Dim I As Integer
        Dim Fallo As Boolean

        Try

            Condicion = CampoClave & "=" & SQL.PonComillas(CodDoc)
            Resp = Nothing
            Fallo = False

            Transaccion("B")

            ' Resp receives counts from TraspasarAOtraTabla. A zero first element is handled like
            ' a failure, so a document that is not in the header table ends in a rollback.
            If TraspasarAOtraTabla(TablaCOri, TablaCDes, Condicion, "*", "", False, "", Resp) Then
                If Not Resp(0) = 0 Then
                    ' The loop stops one slot before the upper bound, which fits the ten-argument
                    ' overload because it always leaves one empty trailing slot; blank names are
                    ' skipped, and empty arrays make the loop run zero times.
                    For I = 0 To TablasLOri.GetUpperBound(0) - 1
                        If TablasLOri(I) <> "" Then
                            If Not TraspasarAOtraTabla(TablasLOri(I), TablasLDes(I), Condicion) Then
                                Fallo = True
                                Exit For
                            End If
                        End If
                    Next I
                    If Not Fallo Then
                        ' The origin header rows are deleted only after every line table has been
                        ' moved.
                        If EjecutarSql("DELETE FROM " & TablaCOri & " WHERE " & Condicion) Then
                            MoverDocumentoDeTablas = True
                        End If
                    End If
                End If
            End If

            If MoverDocumentoDeTablas = True Then
                ' The final result is whatever the commit returns, so a failed commit reports
                ' False.
                MoverDocumentoDeTablas = Transaccion("C")
            Else
                If Not log Is Nothing Then
                    Datos.Array_Incrementar(log, "FALLO AL MOVER DOCUMENTO: " & CodDoc)
                End If
                Transaccion("R")
                MoverDocumentoDeTablas = False
            End If
        Catch ex As System.Exception
            If Not log Is Nothing Then
                Datos.Array_Incrementar(log, "FALLO " & CodDoc & "  " & Err.Description)
            End If
            Transaccion("R")
            Throw ex
        End Try
    End Function

    Public Function MoverDocumentoDeTablas(ByVal CodDoc As String,
                                           ByVal CampoClave As String,
                                           ByVal TablaCOri As String,
                                           ByVal TablaLOri As String,
                                           ByVal TablaROri As String,
                                           ByVal TablaOOri As String,
                                           ByVal TablaCDes As String,
                                           ByVal TablaLDes As String,
                                           ByVal TablaRDes As String,
                                           ByVal TablaODes As String,
                                           Optional ByRef log() As String = Nothing) As Boolean
        ' Packs the line, TablaROri and TablaOOri tables into arrays, each one only if the
        ' previous one is set. For example, giving lines and TablaROri produces bound 2, with
        ' slots 0 and 1 filled and slot 2 empty, which the main overload's loop leaves out.
        Dim TablasLOri() As String = New String() {}, TablasLDes() As String = New String() {}
        Dim Pos As Integer

        If TablaLOri <> "" Then
            Pos = 1
            ReDim TablasLOri(Pos) : ReDim TablasLDes(Pos)
            TablasLOri(Pos - 1) = TablaLOri : TablasLDes(Pos - 1) = TablaLDes
            If TablaROri <> "" Then
                Pos = 2
                ReDim Preserve TablasLOri(Pos) : ReDim Preserve TablasLDes(Pos)
                TablasLOri(Pos - 1) = TablaROri : TablasLDes(Pos - 1) = TablaRDes
                If TablaOOri <> "" Then
                    Pos = 3
                    ReDim Preserve TablasLOri(Pos) : ReDim Preserve TablasLDes(Pos)
                    TablasLOri(Pos - 1) = TablaOOri : TablasLDes(Pos - 1) = TablaODes
                End If
            End If
        End If

        Return MoverDocumentoDeTablas(CodDoc, CampoClave, TablaCOri, TablasLOri, TablaCDes, TablasLDes, log)
    End Function

#End Region

#Region "Actualizar DB"

    ''' <summary>
    ''' Actualiza unos campos
    ''' </summary>
    ''' <param name="Tabla">Tabla a actualizar</param>
    ''' <param name="Condicion">Condición de los registros a actualizar</param>
    ''' <param name="CamposValores">Campos y valores a asignar</param>
    Public Function Actualizar(ByVal Tabla As String, ByVal Condicion As String, ByVal CamposValores() As CampoValor, Optional ByVal dtSchema As DataTable = Nothing) As Boolean
        ' Converts the pairs into parallel arrays and hands them to the array overload.
        Dim Campos() As String, Valores() As Object
        If CV_Cargar(CamposValores, Campos, Valores) Then
            Return Actualizar(Tabla, Condicion, Campos, Valores, dtSchema)
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds UPDATE Tabla SET f1=v1,f2=v2 WHERE Condicion from the parallel arrays, skipping blank
    ''' field names, and then either returns the statement through instruccionSql (noEjecutar) or
    ''' runs it. When numMaxRegistrosUpdate is above zero, the update runs in its own transaction,
    ''' and affecting more rows than that limit rolls it back and throws.
    ''' </summary>
    Public Function Actualizar(ByVal Tabla As String, ByVal Condicion As String, ByVal Campos() As String, ByVal Valores() As Object,
                               Optional ByVal dtSchema As DataTable = Nothing, Optional ByRef instruccionSql As String = "", Optional ByVal noEjecutar As Boolean = False,
                               Optional ByVal numMaxRegistrosUpdate As Integer = 0) As Boolean
        Dim sFormateados() As String
        Dim NumA As Integer
        Dim I As Integer
        Dim SW_Coma As Integer
        Dim CampoV As String
        Dim NumR As Integer
        Dim Antes As Boolean

        Try

            instruccionSql = "UPDATE " & Tabla & " SET"

            NumA = Campos.GetUpperBound(0) + 1

            ' An empty field array means there is nothing to update and counts as success; a
            ' Nothing array throws at GetUpperBound instead.
            If NumA <= 0 Then Return True
            sFormateados = CV_Formatear(Tabla, Campos, Valores, dtSchema)

            '== Formar la consulta
            SW_Coma = 0
            ' SW_Coma counts the fields already written, so the first one is preceded by a space
            ' and later ones by a comma. For example, fields A, "" and B give UPDATE T SET A=1,B=2
            ' WHERE ...
            For I = 0 To NumA - 1
                CampoV = Campos(I)
                If CampoV <> "" Then
                    If SW_Coma = 0 Then
                        instruccionSql = instruccionSql & " "
                    Else
                        instruccionSql = instruccionSql & ","
                    End If
                    instruccionSql = instruccionSql & CampoV & "=" & sFormateados(I)
                    SW_Coma = SW_Coma + 1
                End If
            Next I
            instruccionSql = instruccionSql & " WHERE " & Condicion

            '== Si no hay que ejecutarla la retorno con éxito
            If noEjecutar Then Return True

            '== Ejecutar
            If numMaxRegistrosUpdate > 0 Then
                Me.Transaccion("B")
            End If

            ' NoPreguntarVariables is forced to True during execution and restored in Finally, so
            ' the previous setting survives both success and errors.
            Antes = NoPreguntarVariables
            Try
                NoPreguntarVariables = True
                NumR = EjecutarSql(instruccionSql)

            Catch ex As Exception
                If numMaxRegistrosUpdate > 0 Then
                    Me.Transaccion("R")
                End If
                Throw ex
            Finally
                NoPreguntarVariables = Antes
            End Try


            '== Gestionar el resultado
            If NumR Then
                If numMaxRegistrosUpdate > 0 Then
                    '== Gestionar el número máximo de registros
                    If NumR > numMaxRegistrosUpdate Then '== Si se ha sobrepasado el máximo permitido
                        Me.Transaccion("R")
                        Throw New Exception("La instrucción SQL cambió " & NumR & " registros y el máximo admitido es " & numMaxRegistrosUpdate & ". " & instruccionSql)
                    Else '== Si no
                        Me.Transaccion("C") '== Confirmar cambio de registros
                        Return True
                    End If
                Else
                    Return True
                End If
            Else
                If numMaxRegistrosUpdate > 0 Then
                    Me.Transaccion("R")
                End If
                Return False
            End If

        Catch ex As System.Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Copies the rows returned by sqlOrigen into tablaDestino with one INSERT per row, outside any
    ''' transaction, replacing the values of fields named in camposReemplazar. Returns how many
    ''' inserts EjecutarSql reported as successful.
    ''' </summary>
    Public Function CopiarRegistros(sqlOrigen As String, tablaDestino As String, Optional camposReemplazar() As CampoValor = Nothing) As Integer
        Dim Numfilas As Integer

        Dim dt As DataTable = Me.DataTable(sqlOrigen)
        Dim camposList As String = ""
        For Each row As DataRow In dt.Rows
            Dim sqlIns As String = "INSERT INTO " & tablaDestino
            Dim sqlVal As String = ""
            Dim valor As Object
            For c As Integer = 0 To dt.Columns.Count - 1
                ' The column list is built only while the first row is handled, and is reused for
                ' every later row.
                If row Is dt.Rows(0) Then
                    If c > 0 Then
                        camposList &= ","
                    End If
                    camposList &= dt.Columns(c).ColumnName
                End If

                If c > 0 Then
                    sqlVal &= ","
                End If
                valor = row(c)
                If Not camposReemplazar Is Nothing Then
                    ' Names are compared trimmed and upper-cased; the first matching non-blank
                    ' entry wins, and its value replaces the row value.
                    Dim Campo As String = dt.Columns(c).ColumnName.ToUpper.Trim
                    For c2 As Integer = 0 To camposReemplazar.GetUpperBound(0)
                        If camposReemplazar(c2).Campo <> "" Then
                            If camposReemplazar(c2).Campo.ToUpper.Trim = Campo Then
                                valor = camposReemplazar(c2).Valor
                                Exit For
                            End If
                        End If
                    Next c2
                End If
                ' The value is formatted from the column's .NET type name and the value's text
                ' form.
                sqlVal &= Info.FormateaValor(dt.Columns(c).DataType.ToString, valor.ToString)
            Next c

            sqlIns &= " (" & camposList & ") VALUES (" & sqlVal & ")"
            If EjecutarSql(sqlIns) Then
                Numfilas += 1
            End If
        Next row

        Return Numfilas

    End Function

    ''' <summary>
    ''' Builds, without running it, a CREATE TABLE statement whose columns copy the schema that
    ''' Info.DimeCampos returns for InstruccionSql, in ColumnOrdinal order. Returns an empty string
    ''' when no schema is available.
    ''' </summary>
    Public Function InstruccionSql_CreateTable(
                        ByVal InstruccionSql As String,
                        ByVal NombreNuevaTabla As String,
                        Optional ByVal CrearPrimaryKey As Boolean = True) As String
        Dim sFilas As System.Data.DataRow()
        Dim Fila As System.Data.DataRow
        Dim DT As System.Data.DataTable
        Dim NombreCampo As String
        Dim EsPrimaryKey As Boolean
        Dim CamposPrimaryKey As String = ""
        Dim Permitido As Boolean = True
        Dim DeNumerico As Boolean = False
        Dim Expresion As String = "CREATE TABLE " & NombreNuevaTabla & " ()"

        DT = Info.DimeCampos(InstruccionSql)
        If DT Is Nothing Then Return ""

        Fila = Nothing
        sFilas = DT.Select("", "ColumnOrdinal")

        DeNumerico = False

        For Each Fila In sFilas
            Permitido = True
            NombreCampo = Fila("ColumnName").ToString
            EsPrimaryKey = CBool(Fila("IsKey"))
            ' Key columns are collected for the constraint and passed with Permitido set to False;
            ' bracket quoting is used only for the OleDB, SQL and StrWS connection kinds.
            If EsPrimaryKey Then
                Permitido = False
                If CamposPrimaryKey <> "" Then CamposPrimaryKey &= ","
                Select Case TipoConexion
                    Case TiposConexion.OleDB, TiposConexion.SQL, TiposConexion.StrWS
                        CamposPrimaryKey = CamposPrimaryKey & "[" & NombreCampo & "]"
                    Case Else
                        CamposPrimaryKey = CamposPrimaryKey & NombreCampo
                End Select
            Else
                Permitido = True
            End If
            Expresion = __SQL.__CreateTable_NuevoCampo(Expresion, NombreCampo, Permitido, Fila("DataType").ToString, CInt(Fila("ColumnSize")), Me.TipoConexion)

        Next Fila

        If CamposPrimaryKey <> "" And CrearPrimaryKey Then
            ' Drops the last character of the statement, its closing parenthesis, so the
            ' constraint can go inside the column list before the list is closed again with )).
            Expresion = Expresion.Substring(0, Expresion.Length - 1)
            Dim NombreTabla As String = NombreNuevaTabla
            Dim Pos As Integer
            ' The constraint name uses the part of the table name after the last dot, without one
            ' pair of brackets or double quotes; for example, dbo.[Clientes] gives PK_Clientes.
            Do
                Pos = InStr(NombreTabla, ".")
                If Pos = 0 Then Exit Do
                NombreTabla = NombreTabla.Substring(Pos)
            Loop
            Dim I As String = NombreTabla.Substring(0, 1)
            If I = """" Or I = "[" Then
                NombreTabla = NombreTabla.Substring(1)
                NombreTabla = NombreTabla.Substring(0, NombreTabla.Length - 1)
            End If
            Expresion = Expresion & ",CONSTRAINT PK_" & NombreTabla & " PRIMARY KEY(" & CamposPrimaryKey & "))"
        End If

        Return Expresion

    End Function

    ''' <summary>
    ''' Checks whether the database accepts the date literals produced by SQL.A_Fecha. It creates a
    ''' scratch table named after the machine with one date column, then inserts a date-only literal
    ''' and a date-time literal. It returns True only when both inserts succeed, and drops the table
    ''' on either outcome.
    ''' </summary>
    Private Function ComprobarFormatoFechas() As Boolean
        Dim NomTabla As String
        Dim Tipo As String = ""
        Dim sSql As String = "", FechaCorta As DateTime, FechaMedia As DateTime

        NomTabla = SQL.ColocarPrefijoTabla("ZZZ_CFG_" & System.Environment.MachineName)

        ' These dates do not depend on the current culture.
        FechaCorta = New DateTime(2005, 12, 31)
        FechaMedia = New DateTime(2005, 12, 31, 23, 50, 59)

        '== Borrar la tabla si existe
        Try
            ' Any table with the same name is dropped first, and errors such as the table not
            ' existing are ignored.
            sSql = "DROP TABLE " & NomTabla
            EjecutarSql(sSql)
        Catch ex As System.Exception
        End Try

        Select Case _tipoConexion
            Case TiposConexion.SQL, TiposConexion.OleDB, TiposConexion.ODBC, TiposConexion.MySql
                Tipo = "Datetime"
            Case TiposConexion.Oracle
                Tipo = "DATE"
            ' An unsupported connection kind only shows a message; Tipo stays empty and the CREATE
            ' TABLE is still attempted.
            Case Else
                MsgBox("Tipo de conexión incorrecto " & _tipoConexion.ToString)
        End Select
        EjecutarSql("CREATE TABLE " & NomTabla & " (C1 " & Tipo & ")")
        '== Pruebas superadas?
        sSql = "INSERT INTO " & NomTabla & " (C1) VALUES(" & SQL.A_Fecha(FechaCorta, False) & ")"
        If EjecutarSql(sSql) Then
            sSql = "INSERT INTO " & NomTabla & " (C1) VALUES(" & SQL.A_Fecha(FechaMedia, True) & ")"
            If EjecutarSql(sSql) Then
                EjecutarSql("DROP TABLE " & NomTabla)
                Return True
            End If
        End If

        EjecutarSql("DROP TABLE " & NomTabla)
        Return False

    End Function

    ''' <summary>
    ''' Finds campoId in campos, ignoring case and surrounding spaces, and returns the matching
    ''' value through A_Integer_O. Nothing entries are skipped, and an empty campoId or a missing
    ''' match returns the Integer default 0.
    ''' </summary>
    Public Function DimeValorId(ByVal campoId As String, ByVal campos() As String, ByVal valores() As Object) As Integer
        Dim I As Integer

        If campoId = "" Then
            Exit Function
        End If
        For I = 0 To campos.GetUpperBound(0)
            If Not campos(I) Is Nothing Then
                If campos(I).ToUpper.Trim = campoId.ToUpper.Trim Then
                    Return A_Integer_O(valores(I))
                End If
            End If
        Next
    End Function

#End Region

End Class
