''' <summary>
''' Vínculos de un documento (Documento y Numero) con archivos o carpetas, guardados en la tabla
''' G_VINCULOS. La tabla se crea o comprueba con EVROLIN.__Estructura la primera vez que se graba.
''' FVinculo pide el nombre y la ruta y llama a GuardarNuevoVinculo.
''' </summary>
<Serializable()> _
Public Class Vinculos

    Public Enum TiposVinculos
        Archivo = 0
        Carpeta = 1
    End Enum

    Property TablaVinculos As String
    Property StrDB As __DB
    Property Documento As String
    Property Numero As String
    Private _Comprobado As Boolean

    Sub New(ByRef Db As __DB, Documento As String, Numero As String)
        Try
            TablaVinculos = "G_VINCULOS"
            StrDB = Db
            _Documento = Documento
            _Numero = Numero
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Function ComprobarEstructura() As Boolean
        Try
            If StrDB.Conectar Then
                Dim oEstructura As New EVROLIN.__Estructura()
                Dim Propietario As String = ""
                If StrDB.TipoConexion = __DB.TiposConexion.SQL Or StrDB.TipoConexion = __DB.TiposConexion.StrWS Then Propietario = "dbo"
                With oEstructura.IncrementarTablas(StrDB.Info.Database, Propietario, TablaVinculos, "CODIGO", "")
                    .IncrementarCampos(StrDB.TipoConexion, "CODIGO", "INT", , , , True, , False, True)
                    .IncrementarCampos(StrDB.TipoConexion, "DOCUMENTO", "VARCHAR", 50, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "NUMERO", "VARCHAR", 50, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "NOMBRE", "VARCHAR", 50, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "RUTA", "VARCHAR", 255, , , False, , True)
                    .IncrementarCampos(StrDB.TipoConexion, "TIPO", "INT", , , , False, , True)
                End With
                Return oEstructura.ComprobarEstructura(StrDB)
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Graba el vínculo del documento actual con la ruta. La primera vez comprueba la tabla.
    ''' </summary>
    Function GuardarNuevoVinculo(Nombre As String, Ruta As String, Tipo As TiposVinculos) As Boolean
        Try
            If Not StrDB.Conectar Then Return False
            If Not _Comprobado Then _Comprobado = ComprobarEstructura()
            Dim Campos() As String = {"DOCUMENTO", "NUMERO", "NOMBRE", "RUTA", "TIPO"}
            Dim Valores() As Object = {Documento, Numero, Nombre, Ruta, CInt(Tipo)}
            Return StrDB.NuevoRegistro(TablaVinculos, Campos, Valores)
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

End Class
