Imports System.Data
Partial Public Class __DB

#Region "DATA: Cargar DataRow, DataTable, DataSet, Lista de diccionario"



    ''' <summary>
    ''' Carga el DataRow de una instrucción SQL
    ''' </summary>
    ''' <param name="instruccionSql">Consulta a devolver el valor.</param>
    <Diagnostics.DebuggerStepThrough>
    Public Overridable Async Function DimeDataRow_Async(ByVal instruccionSql As String) As Task(Of DataRow)
        Dim dtConsulta As DataTable = Await Me.DataTable_Async(instruccionSql, "Table", False)
        Dim dr As DataRow = Nothing
        ' Only the first row is returned, and it stays attached to its table. A null table or an
        ' empty result gives Nothing.
        If dtConsulta IsNot Nothing AndAlso dtConsulta.Rows.Count > 0 Then dr = dtConsulta.Rows(0)
        Return dr
    End Function




    ''' <summary>
    ''' Carga un DataSet desde una base de datos (Async)
    ''' </summary>
    ''' <param name="instruccionSql">Instrucción SQL que se ejecutará.</param>
    <Diagnostics.DebuggerStepThrough>
    Public Async Function DataSet_Async(ByVal instruccionSql As String) As Task(Of DataSet)
        ' Variables in the query text are filled in only while NoPreguntarVariables is False.
        If Not Me.NoPreguntarVariables Then
            instruccionSql = Me.PreguntarVariablesInstruccionSql(instruccionSql)
        End If

        Dim dtReturn As DataTable = Await __DataTable_Async(instruccionSql, TipoConexion, CnxCadenaCompleta(), "Table", CnxTimeOut_s)
        ' A DataTable can belong to only one DataSet, and adding it to another throws, so an
        ' existing owner set is returned as it is.
        If dtReturn.DataSet IsNot Nothing Then Return dtReturn.DataSet
        'Si no tiene DataSet, entonces lo creo y la devuelvo allí
        Dim ds_reultado As New DataSet
        ds_reultado.Tables.Add(dtReturn)
        Return ds_reultado
    End Function

#End Region

End Class
