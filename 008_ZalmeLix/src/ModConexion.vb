''' <summary>
''' Cadena de conexión que se pasa al servicio web STR en cada consulta de licencias (tipo de base de
''' datos 2, SQL Server). Con ella el servicio abre la base de datos central de licencias; vacía, el
''' servicio usa la suya.
''' </summary>
Friend Module ModConexion
    Friend _CadenaConexion As String = ""
End Module
