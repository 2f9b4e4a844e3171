Option Compare Text
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Sistema
    ''' <summary>Miembros que gestionan rutas de carpetas especiales del sistema
    ''' Windows, System, Documentos, Datos de Usuario, etc.</summary>
    Public Class Carpeta
        ''' <summary>Devuelve la ruta de una carpeta especial Ej: Windows, System, 
        ''' CommonApplicationData,... </summary>
        ''' <param name="carpeta">Si quiere obtener:
        '''    para el Windows: System.Environment.SpecialFolder.Windows <para />
        '''    para el System: System.Environment.SpecialFolder.System y así...
        ''' </param>
        ''' <returns>Ej: 
        ''' En Windows 7: <para />
        ''' specialFolder( CommonDocuments )="C:\Users\Public\Documents"<para />
        ''' specialFolder( CommonApplicationData )="C:\ProgramData"<para />
        ''' specialFolder( ApplicationData )="C:\Users\usuario\AppData\Roaming"<para />
        ''' specialFolder( LocalApplicationData )="C:\Users\usuario\AppData\Local"<para />
        ''' En Windows XP: <para />
        ''' specialFolder( CommonDocuments )="C:\Documents and Settings\All Users\Documentos"<para />
        ''' specialFolder( CommonApplicationData )="C:\Documents and Settings\All Users\Datos de programa"<para />
        ''' specialFolder( ApplicationData )="C:\Documents and Settings\usuario\Datos de programa"<para />
        ''' specialFolder( LocalApplicationData )="C:\Documents and Settings\usuario\Configuración local\Datos de programa"<para />
        ''' </returns>
        Public Shared ReadOnly Property specialFolder(ByVal carpeta As Environment.SpecialFolder) As String
            Get
                Return Environment.GetFolderPath(carpeta)
            End Get
        End Property

#Region " Carpetas Windows - WINDOWS - SYSTEM - Documentos, Mis imágenes, ... y Datos de programa "

        ''' <summary>Carpeta de Windows. Ej:  C:\Windows</summary>
        Public Shared ReadOnly Property windows() As String
            Get
                Return specialFolder(Environment.SpecialFolder.Windows)
            End Get
        End Property

        ''' <summary>Carpeta System, Ej: C:\Windows\System32</summary>
        Public Shared ReadOnly Property sistema() As String
            Get
                Return specialFolder(Environment.SpecialFolder.System)
            End Get
        End Property

        ''' <summary>Carpeta Documentos. <para />
        ''' XP:  "D:\Documents and Settings\usuario\Mis documentos"<para />
        ''' Win7:  "C:\Users\usuario\Documentos"</summary>
        Public Shared ReadOnly Property documentos() As String
            Get
                Return specialFolder(Environment.SpecialFolder.Personal)
            End Get
        End Property

        ''' <summary>Ej: <para />
        ''' XP:  "C:\Documents and Settings\usuario\Configuración local\Datos de programa"<para />
        ''' Win7: "C:\Users\usuario\AppData\Local"</summary>
        Public Shared ReadOnly Property datosUsuarioLocal() As String
            Get
                Return specialFolder(Environment.SpecialFolder.LocalApplicationData)
            End Get
        End Property

        ''' <summary>Datos del programa mediante el nombre de la empresa y del producto
        ''' tomados de las propiedades del exe</summary>
        ''' <param name="rutaRaiz">Datos del administrador o del usuario</param>
        ''' <param name="crearSiNoExiste"></param>
        Private Shared Function EmpresaPrograma(rutaRaiz As String,
                                                crearSiNoExiste As Boolean) As String
            Dim empresa As String = My.Application.Info.CompanyName
            Dim producto As String = My.Application.Info.ProductName
            If empresa = "" Then
                EmpresaPrograma = IO.Path.Combine(rutaRaiz, producto)
            Else
                EmpresaPrograma = IO.Path.Combine(rutaRaiz, empresa, producto)
            End If

            If crearSiNoExiste Then
                Try
                    If My.Computer.FileSystem.DirectoryExists(EmpresaPrograma) = False Then
                        If empresa <> "" Then
                            Dim rutaEmpresa As String = IO.Path.Combine(rutaRaiz, empresa)
                            If My.Computer.FileSystem.DirectoryExists(rutaEmpresa) = False Then
                                My.Computer.FileSystem.CreateDirectory(rutaEmpresa)
                            End If
                        End If
                        My.Computer.FileSystem.CreateDirectory(EmpresaPrograma)
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
            Return EmpresaPrograma
        End Function

        ''' <summary>Retorna la ruta raíz de los datos de aplicación del usuario registrado.</summary>
        ''' <remarks>
        ''' Ej:
        ''' XP:   "C:\Documents and Settings\usuario\Datos de programa"
        ''' Win7: "C:\Users\usuario\AppData\Roaming"
        ''' </remarks>
        Public Shared ReadOnly Property datosUsuarioRaiz() As String
            Get
                Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            End Get
        End Property

        ''' <summary>Devuelve la ruta raíz de los datos de aplicación independientes del usuario.</summary>
        ''' <remarks>
        ''' Ej: 
        ''' XP:   "C:\Documents and Settings\All Users\Datos de programa"
        ''' Win7: "C:\ProgramData"
        ''' </remarks>
        Public Shared ReadOnly Property datosProgramaRaiz() As String
            Get
                Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            End Get
        End Property

        ''' <summary>Devuelve la ruta de los datos de la aplicacion Independientes del ususario.</summary>
        ''' <param name="crearSiNoExiste">Si es True, crea la carpeta si no existe</param>
        ''' <remarks>
        ''' Ej:
        ''' XP:   "C:\Documents and Settings\All Users\Datos de programa\Empresa\SetupSL"
        ''' Win7: "C:\ProgramData\Empresa\SetupSL"
        ''' </remarks>
        Public Shared ReadOnly Property datosPrograma(Optional crearSiNoExiste As Boolean = True) As String
            Get
                Return EmpresaPrograma(datosProgramaRaiz, crearSiNoExiste)
            End Get
        End Property

        ''' <summary>Devuelve la ruta de los datos de la aplicacion del usuario actual.</summary>
        ''' <remarks>
        ''' Ej:
        ''' XP: "C:\Documents and Settings\usuario\Datos de programa\Empresa\SetupSL"
        ''' Win7: "C:\Users\usuario\AppData\Roaming\Empresa\SetupSL"
        ''' </remarks>
        Public Shared ReadOnly Property datosUsuario(Optional crearSiNoExiste As Boolean = True) As String
            Get
                Dim RaizAdministrador As String = datosUsuarioRaiz
                Return EmpresaPrograma(RaizAdministrador, crearSiNoExiste)
            End Get
        End Property

#End Region

    End Class
End Class
