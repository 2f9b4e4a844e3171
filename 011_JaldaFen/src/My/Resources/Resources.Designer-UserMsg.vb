Option Strict On
Option Explicit On


Namespace My.Resources
    
    ''' <summary>
    ''' Gives typed access to the strings of the JaldaFen.UserMsg resource. Every member is
    ''' Shared, so one lookup cache and one culture serve the whole application.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class UserMsg
        
        ''' <summary>
        ''' Created on first use and kept for the life of the process.
        ''' </summary>
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        ''' <summary>
        ''' Stays Nothing until Culture is set. Each lookup then passes Nothing, which makes
        ''' ResourceManager use the calling thread's CurrentUICulture.
        ''' </summary>
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        ''' <summary>
        ''' The constructor is Friend although every member is Shared, so no instance is needed. The
        ''' attribute silences the unused private code warning for it.
        ''' </summary>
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
                ' This check is not locked, so two threads may each build a manager on first
                ' access. Both use the same base name and assembly, and the later assignment is
                ' the one kept.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' The base name must match the embedded resource name, namespace included. If
                    ' no resource set can be found, lookups throw MissingManifestResourceException
                    ' instead of returning Nothing.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("JaldaFen.UserMsg", GetType(UserMsg).Assembly)
                    resourceMan = temp
                End If
                ' Every string property goes through here, so the first string read creates the
                ' manager.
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
                ' Returns Nothing unless a culture has been assigned.
                Return resourceCulture
            End Get
            Set
                ' The field is Shared, so this affects every later lookup on every thread.
                ' Assigning Nothing brings back each thread's own UI culture.
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Tipos de acciones.
        '''</summary>
        Friend Shared ReadOnly Property AccionesTipo() As String
            Get
                ' GetString falls back through the parent cultures to the neutral resources. It
                ' returns Nothing if the key is found in none of them, and every property below
                ' behaves the same way. The string literal selects the text, not the property
                ' name. Renaming a property leaves the lookup unchanged, while changing a literal
                ' needs a matching resource entry.
                Return ResourceManager.GetString("AccionesTipo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Ancho.
        '''</summary>
        Friend Shared ReadOnly Property Ancho() As String
            Get
                Return ResourceManager.GetString("Ancho", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Ancho máximo.
        '''</summary>
        Friend Shared ReadOnly Property AnchoMaximo() As String
            Get
                Return ResourceManager.GetString("AnchoMaximo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Ancho mínimo (punta superior).
        '''</summary>
        Friend Shared ReadOnly Property AnchoMinimo() As String
            Get
                Return ResourceManager.GetString("AnchoMinimo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Antihorario.
        '''</summary>
        Friend Shared ReadOnly Property Antihorario() As String
            Get
                Return ResourceManager.GetString("Antihorario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Archivo destino:.
        '''</summary>
        Friend Shared ReadOnly Property ArchivoDestino() As String
            Get
                ' The text already ends with a colon, so callers should not add one.
                Return ResourceManager.GetString("ArchivoDestino", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a El archivo ya existe.
        '''</summary>
        Friend Shared ReadOnly Property ArchivoExiste() As String
            Get
                ' The text has no final full stop, unlike the longer messages further down.
                Return ResourceManager.GetString("ArchivoExiste", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Armadura.
        '''</summary>
        Friend Shared ReadOnly Property Armadura() As String
            Get
                Return ResourceManager.GetString("Armadura", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Como esquina.
        '''</summary>
        Friend Shared ReadOnly Property AsEsquina() As String
            Get
                Return ResourceManager.GetString("AsEsquina", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Rectangular.
        '''</summary>
        Friend Shared ReadOnly Property Cajon() As String
            Get
                ' The key Cajon holds the text Rectangular, so look the entry up by key when
                ' editing it.
                Return ResourceManager.GetString("Cajon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Calculo aproximado en 3D (mu.z=0).
        '''</summary>
        Friend Shared ReadOnly Property CalculoEsviado3D() As String
            Get
                ' The text is the same as CalculoNoEsviadoMuz but under a separate key, so the two
                ' may differ in other cultures.
                Return ResourceManager.GetString("CalculoEsviado3D", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Calculo correcto en su plano horizontal (z).
        '''</summary>
        Friend Shared ReadOnly Property CalculoEsviadoHorizontal() As String
            Get
                ' This and CalculoEsviadoVertical differ only in the plane named, horizontal (z)
                ' here and vertical (y) there.
                Return ResourceManager.GetString("CalculoEsviadoHorizontal", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Calculo correcto en el plano vertical (y).
        '''</summary>
        Friend Shared ReadOnly Property CalculoEsviadoVertical() As String
            Get
                Return ResourceManager.GetString("CalculoEsviadoVertical", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Calculo aproximado (mu.y=0).
        '''</summary>
        Friend Shared ReadOnly Property CalculoNoEsviadoMuy() As String
            Get
                ' This and CalculoNoEsviadoMuz differ only in which moment component is set to
                ' zero.
                Return ResourceManager.GetString("CalculoNoEsviadoMuy", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Calculo aproximado (mu.z=0).
        '''</summary>
        Friend Shared ReadOnly Property CalculoNoEsviadoMuz() As String
            Get
                Return ResourceManager.GetString("CalculoNoEsviadoMuz", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Canto.
        '''</summary>
        Friend Shared ReadOnly Property Canto() As String
            Get
                Return ResourceManager.GetString("Canto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Canto máximo.
        '''</summary>
        Friend Shared ReadOnly Property CantoMaximo() As String
            Get
                Return ResourceManager.GetString("CantoMaximo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Canto mínimo (punta superior).
        '''</summary>
        Friend Shared ReadOnly Property CantoMinimo() As String
            Get
                Return ResourceManager.GetString("CantoMinimo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Canto util.
        '''</summary>
        Friend Shared ReadOnly Property CantoUtil() As String
            Get
                Return ResourceManager.GetString("CantoUtil", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Cierre.
        '''</summary>
        Friend Shared ReadOnly Property Cierre() As String
            Get
                Return ResourceManager.GetString("Cierre", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Compresion.
        '''</summary>
        Friend Shared ReadOnly Property Compresion() As String
            Get
                Return ResourceManager.GetString("Compresion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Contorno.
        '''</summary>
        Friend Shared ReadOnly Property Contorno() As String
            Get
                Return ResourceManager.GetString("Contorno", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Diagrama de interacion.
        '''</summary>
        Friend Shared ReadOnly Property DiagramaInteraccion() As String
            Get
                Return ResourceManager.GetString("DiagramaInteraccion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Diámetro L.
        '''</summary>
        Friend Shared ReadOnly Property DiamLat() As String
            Get
                Return ResourceManager.GetString("DiamLat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Diámetro Sup.
        '''</summary>
        Friend Shared ReadOnly Property DiamSup() As String
            Get
                Return ResourceManager.GetString("DiamSup", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Doble.
        '''</summary>
        Friend Shared ReadOnly Property Doble() As String
            Get
                Return ResourceManager.GetString("Doble", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Dominio:.
        '''</summary>
        Friend Shared ReadOnly Property Dominio() As String
            Get
                ' The text already ends with a colon, so callers should not add one.
                Return ResourceManager.GetString("Dominio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Flexion.
        '''</summary>
        Friend Shared ReadOnly Property Flexion() As String
            Get
                Return ResourceManager.GetString("Flexion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Horario.
        '''</summary>
        Friend Shared ReadOnly Property Horario() As String
            Get
                Return ResourceManager.GetString("Horario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Hueco interior.
        '''</summary>
        Friend Shared ReadOnly Property Hueco() As String
            Get
                Return ResourceManager.GetString("Hueco", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Inercia.
        '''</summary>
        Friend Shared ReadOnly Property Inercia() As String
            Get
                Return ResourceManager.GetString("Inercia", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Para esta forma de sección solo se calculará la resistencia al corte.
        '''El método empleado es aproximado..
        '''</summary>
        Friend Shared ReadOnly Property InfoJTorsion() As String
            Get
                ' The text contains a line break and shows on two lines.
                Return ResourceManager.GetString("InfoJTorsion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Invertida.
        '''</summary>
        Friend Shared ReadOnly Property Invertida() As String
            Get
                Return ResourceManager.GetString("Invertida", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Tipo de lado.
        '''</summary>
        Friend Shared ReadOnly Property Lado() As String
            Get
                Return ResourceManager.GetString("Lado", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Lámina delgada.
        '''</summary>
        Friend Shared ReadOnly Property Lamina() As String
            Get
                Return ResourceManager.GetString("Lamina", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Macizo.
        '''</summary>
        Friend Shared ReadOnly Property Macizo() As String
            Get
                Return ResourceManager.GetString("Macizo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Máximo.
        '''</summary>
        Friend Shared ReadOnly Property Maximo() As String
            Get
                Return ResourceManager.GetString("Maximo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Mínimo.
        '''</summary>
        Friend Shared ReadOnly Property Minimo() As String
            Get
                Return ResourceManager.GetString("Minimo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Momento/Curvatura.
        '''</summary>
        Friend Shared ReadOnly Property MomentoCurvatura() As String
            Get
                Return ResourceManager.GetString("MomentoCurvatura", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a No hay ningún resultado que grabar..
        '''</summary>
        Friend Shared ReadOnly Property NadaQueGrabar() As String
            Get
                ' The text ends with its own full stop, so callers should not add one.
                Return ResourceManager.GetString("NadaQueGrabar", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a La sección no existe.
        '''</summary>
        Friend Shared ReadOnly Property NoExisteSeccion() As String
            Get
                Return ResourceManager.GetString("NoExisteSeccion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a No hay linea seleccionada..
        '''</summary>
        Friend Shared ReadOnly Property NoHayLinea() As String
            Get
                ' The text ends with its own full stop, so callers should not add one.
                Return ResourceManager.GetString("NoHayLinea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Nombre.
        '''</summary>
        Friend Shared ReadOnly Property Nombre() As String
            Get
                Return ResourceManager.GetString("Nombre", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a N. de redondos superiores.
        '''</summary>
        Friend Shared ReadOnly Property NRedondos() As String
            Get
                ' The text refers to the upper bars only.
                Return ResourceManager.GetString("NRedondos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Orden.
        '''</summary>
        Friend Shared ReadOnly Property Orden() As String
            Get
                Return ResourceManager.GetString("Orden", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pf/fck.
        '''</summary>
        Friend Shared ReadOnly Property Pfn() As String
            Get
                Return ResourceManager.GetString("Pfn", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Poligonal.
        '''</summary>
        Friend Shared ReadOnly Property Poligonal() As String
            Get
                Return ResourceManager.GetString("Poligonal", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Por coordenadas.
        '''</summary>
        Friend Shared ReadOnly Property PorCoordenadas() As String
            Get
                Return ResourceManager.GetString("PorCoordenadas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Radio.
        '''</summary>
        Friend Shared ReadOnly Property Radio() As String
            Get
                Return ResourceManager.GetString("Radio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recubrimiento inferior.
        '''</summary>
        Friend Shared ReadOnly Property RecCero() As String
            Get
                Return ResourceManager.GetString("RecCero", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recubrimiento mecánico.
        '''</summary>
        Friend Shared ReadOnly Property RecMeca() As String
            Get
                Return ResourceManager.GetString("RecMeca", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recubrimiento.
        '''</summary>
        Friend Shared ReadOnly Property Recubrimiento() As String
            Get
                Return ResourceManager.GetString("Recubrimiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Resultados.
        '''</summary>
        Friend Shared ReadOnly Property Resultados() As String
            Get
                Return ResourceManager.GetString("Resultados", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Se borrará la figura cerrada que se encuentre en la selección..
        '''</summary>
        Friend Shared ReadOnly Property SeBorraraContorno() As String
            Get
                ' The text ends with its own full stop, so callers should not add one.
                Return ResourceManager.GetString("SeBorraraContorno", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Sección.
        '''</summary>
        Friend Shared ReadOnly Property Seccion() As String
            Get
                Return ResourceManager.GetString("Seccion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Sección completa.
        '''</summary>
        Friend Shared ReadOnly Property SeccionCompleta() As String
            Get
                Return ResourceManager.GetString("SeccionCompleta", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Según coordenadas.
        '''</summary>
        Friend Shared ReadOnly Property SegunCoordenadas() As String
            Get
                Return ResourceManager.GetString("SegunCoordenadas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Se ajustará la sección a la figura cerrada más grande que se encuentre en la selección.
        '''Los circulos (para modelizar barras redondas) no se tienen en cuenta..
        '''</summary>
        Friend Shared ReadOnly Property SeleccioneContorno() As String
            Get
                ' The text contains a line break and ends with its own full stop.
                Return ResourceManager.GetString("SeleccioneContorno", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Para que la sección sea válida debe seleccionar una o varias lineas cerradas, y qué no se toquen ni crucen..
        '''</summary>
        Friend Shared ReadOnly Property SeleccioneLinea() As String
            Get
                ' The text ends with its own full stop, so callers should not add one.
                Return ResourceManager.GetString("SeleccioneLinea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Sin definir.
        '''</summary>
        Friend Shared ReadOnly Property SinDefinir() As String
            Get
                Return ResourceManager.GetString("SinDefinir", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Tipo:.
        '''</summary>
        Friend Shared ReadOnly Property Tipo() As String
            Get
                ' The text already ends with a colon, so callers should not add one.
                Return ResourceManager.GetString("Tipo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Tipo de contorno interior.
        '''</summary>
        Friend Shared ReadOnly Property TipoContorno() As String
            Get
                Return ResourceManager.GetString("TipoContorno", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Tipo sección.
        '''</summary>
        Friend Shared ReadOnly Property TipoSeccion() As String
            Get
                Return ResourceManager.GetString("TipoSeccion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Tracción.
        '''</summary>
        Friend Shared ReadOnly Property Traccion() As String
            Get
                Return ResourceManager.GetString("Traccion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Tubería circular.
        '''</summary>
        Friend Shared ReadOnly Property TuberiaCircular() As String
            Get
                Return ResourceManager.GetString("TuberiaCircular", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a La lista está vacia.
        '''</summary>
        Friend Shared ReadOnly Property VacioLista() As String
            Get
                Return ResourceManager.GetString("VacioLista", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Ancho en la parte baja de la sección.
        '''</summary>
        Friend Shared ReadOnly Property Vertice() As String
            Get
                ' The key Vertice holds a label for the width at the bottom of the section.
                Return ResourceManager.GetString("Vertice", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
