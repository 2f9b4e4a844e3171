Option Compare Text
Imports System.Configuration
Imports System.IO
Partial Public Class Sistema
    Partial Public Class Archivo
        Public Class Configuracion
            ''' <summary>Devuelve el valor de un parámetro situado en el arichivo de configuración del proyecto.
            ''' <para />Hay que añadir una referencia a System.Configuration y esta línea: Imports System.Configuration</summary>
            ''' <param name="parametro">nombre del parámetro. Ej: "mysqlLocal"  de la línea:
            '''    add key="mysqlLocal" value="1"</param>
            ''' <returns>valor del parámetro. Ej: "1"</returns>
            Public Shared Function LeerParametro(parametro As String) As String
                Try
                    Dim objetoLector As New AppSettingsReader
                    LeerParametro = objetoLector.GetValue(parametro, GetType(System.String))
                Catch ex As Exception
                    Return ""
                End Try
            End Function


            ''' <summary>Nombre con ruta completa del archivo de configuración
            ''' de una aplicación. <para />Ej: C:\myDisk\miApp.exe.config</summary>
            ''' <param name="archivoExe">Ej: C:\myDisk\miApp.exe</param>
            Public Shared ReadOnly Property archivoConfig(Optional archivoExe As String = "") As String
                Get
                    Dim CurrentAssembly As System.Reflection.Assembly
                    If archivoExe = "" Then
                        CurrentAssembly = Reflection.Assembly.GetExecutingAssembly()
                        Dim _Location As String = CurrentAssembly.Location
                        Dim CurrentBasePath As String = IO.Path.GetDirectoryName(_Location)
                        Return AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
                    Else
                        Return archivoExe & ".config"
                    End If
                End Get
            End Property

            ''' <summary>Guarda un parámetro en el arichivo de configuración del proyecto.
            ''' <para />Hay que añadir una referencia a: System.Xml
            ''' <para />Hay que añadir una referencia a System.Configuration y esta línea: Imports System.Configuration</summary>
            ''' <param name="parametro">nombre del parámetro. Ej: "mysqlLocal"  de la línea:
            '''    add key="mysqlLocal" value="1"</param>
            ''' <returns>valor del parámetro. Ej: "1"</returns>
            Public Shared Function GrabarParametro(parametro As String, valor As String,
                                                   Optional archivoExe As String = "",
                                                   Optional archivoConfiguracion As String = "") As Boolean
                If archivoConfiguracion = "" Then archivoConfiguracion = archivoConfig(archivoExe)
                Dim mostrarMensaje As Boolean
                Dim fi As New FileInfo(archivoConfiguracion)
                Dim xmldoc As New System.Xml.XmlDocument
                xmldoc.Load(fi.FullName)
                Dim n As System.Xml.XmlNode
                For Each n In xmldoc("configuration")("appSettings")
                    If n.Name = "add" Then
                        'Si el atributo "key" del elemento "Add" es igual al parámetro a cambiar.
                        If n.Attributes.GetNamedItem("key").Value = parametro Then
                            n.Attributes.GetNamedItem("value").Value = valor
                            mostrarMensaje = True
                        End If
                    End If
                Next
                If Not mostrarMensaje Then Throw New Exception("No se encontró el apartado: configuration - appSettings" & vbCrLf & archivoConfiguracion)
                xmldoc.Save(fi.FullName)
                ConfigurationManager.RefreshSection("appSettings")
                Return True
            End Function
        End Class
    End Class
End Class
