Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class UserMsg
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BelreMex.UserMsg", GetType(UserMsg).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Acero Pasivo.
        '''</summary>
        Friend Shared ReadOnly Property AceroPasivo() As String
            Get
                Return ResourceManager.GetString("AceroPasivo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Archivo de exportación.
        '''</summary>
        Friend Shared ReadOnly Property ArchivoExportacion() As String
            Get
                Return ResourceManager.GetString("ArchivoExportacion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Archivo de materiales.
        '''</summary>
        Friend Shared ReadOnly Property ArchivoMateriales() As String
            Get
                Return ResourceManager.GetString("ArchivoMateriales", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Archivo no encontrado.
        '''</summary>
        Friend Shared ReadOnly Property ArchivoNoEncontrado() As String
            Get
                Return ResourceManager.GetString("ArchivoNoEncontrado", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Archivo ya existe
        '''¿Quieres sobrescribirlo?.
        '''</summary>
        Friend Shared ReadOnly Property ArchivoYaExiste() As String
            Get
                Return ResourceManager.GetString("ArchivoYaExiste", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Error de operación.
        '''</summary>
        Friend Shared ReadOnly Property ErrorOperacion() As String
            Get
                Return ResourceManager.GetString("ErrorOperacion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Hormigón.
        '''</summary>
        Friend Shared ReadOnly Property Hormigon() As String
            Get
                Return ResourceManager.GetString("Hormigon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Hormigón armado.
        '''</summary>
        Friend Shared ReadOnly Property HormigonArmado() As String
            Get
                Return ResourceManager.GetString("HormigonArmado", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Lista de Materiales.
        '''</summary>
        Friend Shared ReadOnly Property ListaMateriales() As String
            Get
                Return ResourceManager.GetString("ListaMateriales", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Materiales.
        '''</summary>
        Friend Shared ReadOnly Property Materiales() As String
            Get
                Return ResourceManager.GetString("Materiales", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Materiales importados.
        '''</summary>
        Friend Shared ReadOnly Property MaterialesImportados() As String
            Get
                Return ResourceManager.GetString("MaterialesImportados", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a No existe el material.
        '''</summary>
        Friend Shared ReadOnly Property NoExisteElMaterial() As String
            Get
                Return ResourceManager.GetString("NoExisteElMaterial", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a No hay materiales.
        '''</summary>
        Friend Shared ReadOnly Property NoHayMateriales() As String
            Get
                Return ResourceManager.GetString("NoHayMateriales", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Resistencia del hormigón insuficiente en el material [&apos;Material].
        '''</summary>
        Friend Shared ReadOnly Property ResistenciaHonInsuficiente() As String
            Get
                Return ResourceManager.GetString("ResistenciaHonInsuficiente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Seleccione.
        '''</summary>
        Friend Shared ReadOnly Property Seleccione() As String
            Get
                Return ResourceManager.GetString("Seleccione", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Seleccione el material.
        '''</summary>
        Friend Shared ReadOnly Property SeleccioneMaterial() As String
            Get
                Return ResourceManager.GetString("SeleccioneMaterial", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Seleccione los materiales.
        '''</summary>
        Friend Shared ReadOnly Property SeleccioneMateriales() As String
            Get
                Return ResourceManager.GetString("SeleccioneMateriales", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
