' Holds the state of a structural model: its nodes, bars, sections, load states, combinations,
' envelopes, groups and work planes, along with project titles, calculation flags and the settings
' that pick which result law, hypothesis and view are shown. Most collection properties create an
' empty collection the first time they are read. Several methods then index the private fields
' directly, so they read the property first to make sure the field exists. Switching views keeps
' the previous view in VO, installs the new one in VA, reprojects the nodes through ColNudos and
' recomputes each bar's midpoint in view coordinates. AplicarTipoGdl fills the degree-of-freedom
' maps read through OrdL and OrdG, and CargaSeleccionNudos adds one nodal load per selected node
' to a chosen load state.
Option Strict Off
Option Explicit On

Imports SL.Dibujo
Imports SL.Externos
Imports JaldaFen
Imports RenlaVan.EHE08
Imports SL.PlanosDibujo
Imports StrLib
Imports SW.Util

Partial Public Class ClEstructura

#Region "VARIABLES PRIVADAS"


    Private _LimiteXs As Double
    Private _LimiteZs As Double

    ''' <summary>
    ''' Backing fields for the collection properties below. Each getter creates its field on first
    ''' read, except the one for mvarColSeccion, which stays Nothing until a collection is assigned.
    ''' </summary>
    Private mvarColNudos As ColNudos
    Private mvarColBarras As ColBarras
    Private mvarColSeccion As JaldaFen.ColSecciones


    Private mvarColEnvol As ColEnvol
    Private mvarColCombi As ColCombi
    Private mvarColCEnvComb As ColCEnvComb
    Private mvarColEstados As ColEstados

    'puntero a la hipótesis actual
    Private mvarHipotesisActualTipo As Integer
    ''' <summary>
    ''' Works with mvarHipotesisActualTipo to point at the current hypothesis. Neither setter checks
    ''' the range of the value it receives.
    ''' </summary>
    Private mvarHipotesisActualNumero As Integer

    Private MovimMatr(,,) As Double,
           EsfueMatr(,,,) As Double,
           ReaccMatr(,) As Double

    Private mvarColTiposEstado As ColTiposEstado
    Private mvarColGrupos As ColGrupos
    Private mvarColPlanosTrabajo As ColPlanosTrabajo


    'VISTAS A ESTRUCTURAS 3D
    Private mvarVA As __Vista ' Active Vista
    ''' <summary>
    ''' Gets the previous active view each time CambiarVista runs. Its getter has no default, so VO
    ''' reads Nothing until the first view change.
    ''' </summary>
    Private mvarVO As __Vista ' Old Vista


    Private mvarUsarExcentricidadRotulas As Boolean

    'TITULOS DEL PROYECTO
    Private mvarTituloProyecto As String
    Private mvarTituloEstructura As String
    Private mvarTituloSituacion As String
    Private mvarTituloAutor As String
    Private mvarTituloFecha As String
    'al leer el archivo se extrae de RutaDeArchivo
    Private mvarNombreArchivo As String

    'INDICA SI LA ESTRUCTURA YA ESTÁ CALCULADA
    Private mvarEstaCalculada As Boolean

    'INDICA EL NUMERO Y TIPO DE GRADOS DE LIBERTAD
    Private mvarGDL As Integer

    'numero de particiones de barra para envolventes de esfuerzos
    Private mvarNPI As Integer

    Private mvarPDelta_UComprMinima As Double

    'Leyes de resultados
    Private mvarLeyActual As Integer
    Private mvarLeyActualNombre As String
    Private mvarLeyDeformadaDireccion As Integer 'Direccion de la ley deformada
    Private mvarLeyConcomitante As Integer
    Private mvarLeyConcomitanteNombre As String
    Private mvarLeyConcomitanteTipo As Integer 'Máximo/Minimo
    Private mvarLeyConcomitanteSeccionDada As Boolean

    'estudio de seccion
    Private mvarLeyConcomitanteSecBarra As Integer
    Private mvarLeyConcomitanteSec_x As Double 'Metros

    Private mvarLeyDeformadaTipo As Boolean '0 Envolvte de deformadas seccionales o 1 deformada en la hipótesis concreta
    Private mvarLeyTensionesFibra As Integer 'Tensiones en ela fibra e, m o s (1,2,3) o nada(0)

    'Para el calculo de 2º orden
    Private mvarTolerancia2Orden As Double 'en unidades de la estructura
    Private mvarMaxIteraciones2Orden As Integer 'Numero de ciclos para el calculo de los esfuerzos de 2º orden

    'Hay cambios desde el ultimo grabado
    Private mvarHayCambios As Boolean

    'Opcion de considerar Xz e Xy del elemento al calcular la deformabilidad
    Private mvarUsarDefCortante As Boolean

    Private mvarEstaCalculadaConPDelta As Boolean

    Private mvarMomentosRedistribuidos As Boolean

    Private mvarSesion As ClSesion 'LLAVE DE ACCESO AL PROCESO

#End Region

#Region "ENVOLVENTES PARTICULARES"

    Public LEY_XMAX As Boolean,
           LEY_XMIN As Boolean,
           LEY_YMAX As Boolean,
           LEY_YMIN As Boolean,
           LEY_ZMAX As Boolean,
           LEY_ZMIN As Boolean
    Public VECT_XMAX(,) As Double, 'Identificacion del vector de esfuerzos que da el X max
           VECT_XMIN(,) As Double,
           VECT_YMAX(,) As Double,
           VECT_YMIN(,) As Double,
           VECT_ZMAX(,) As Double,
           VECT_ZMIN(,) As Double

#End Region

#Region "PROPIEDADES"

    Public Property Parametros As List(Of CParametro)

    Private _FechaLimite As Date

    Private _Zapatas As RenlaVan.EHE08.Zapatas

    ''' <summary>
    ''' The first read creates the footing set and copies the five project titles into it. Later
    ''' title changes are not passed on to an existing instance. Assigning Nothing makes the next
    ''' read build a fresh instance with the titles current at that moment.
    ''' </summary>
    Public Property Zapatas As RenlaVan.EHE08.Zapatas
        Get
            If _Zapatas Is Nothing Then
                _Zapatas = New RenlaVan.EHE08.Zapatas
                _Zapatas.ProyectoNombre = TituloProyecto
                _Zapatas.ProyectoCodigo = TituloEstructura
                _Zapatas.ProyectoSituacion = TituloSituacion
                _Zapatas.ProyectoFecha = TituloFecha
                _Zapatas.ProyectoAutor = TituloAutor
            End If
            Return _Zapatas
        End Get
        Set(ByVal value As RenlaVan.EHE08.Zapatas)
            _Zapatas = value
        End Set
    End Property

    Public Property LI_Barra As Integer
    Public Property LI_Distancia As Double

    Public Property cancelarCalculo As Boolean
    Public Property cancelarDibujo As Boolean

#End Region

#Region "PROPIEDADES PÚBLICAS"

    Private mvarImagen As Bitmap
    ''' <summary>
    ''' Imagen de vista actual
    ''' </summary>
    Public ReadOnly Property Imagen As Bitmap
        Get
            Return mvarImagen
        End Get
    End Property

    ''' <summary>
    ''' Fecha limite de utilizacion el programa (fecha expiracion)
    ''' </summary>
    Public ReadOnly Property FechaLimite() As Date
        Get
            Return _FechaLimite
        End Get
    End Property


    ''' <summary>
    ''' Indica si los moentos se han redistribuido
    ''' </summary>
    Public ReadOnly Property MomentosRedistribuidos As Boolean
        Get
            Return mvarMomentosRedistribuidos
        End Get
    End Property

    Public Property UsarExcentricidadRotulas() As Boolean
        Get
            UsarExcentricidadRotulas = mvarUsarExcentricidadRotulas
        End Get
        Set(ByVal vData As Boolean)
            mvarUsarExcentricidadRotulas = vData
        End Set
    End Property

    ''' <summary>
    ''' Llave de acceso al proceso 
    ''' </summary>
    Public ReadOnly Property Sesion As ClSesion
        Get
            Return mvarSesion
        End Get
    End Property

    Public Property PDelta_UComprMinima() As Double
        Get
            PDelta_UComprMinima = mvarPDelta_UComprMinima
        End Get
        Set(ByVal vData As Double)
            mvarPDelta_UComprMinima = vData
        End Set
    End Property


#End Region

#Region "OPCIONES DE DIBUJO Y REPRESENTACION"


    'Opción de mostrar ejes de referencia
    Public Property OpcDib_EjesReferencia As Boolean

    'Si se oculatn las barras ficticeras
    Public Property OpcDib_OcultarBarrasFicticeas As Boolean

    Public Property OpcDib_CargasSoloSeleccion As Boolean

    Public Property OpcDib_DiagramaFactor As Double
    Public Property OpcDib_DiagramaSelBarras As Integer

    Public Property OpcDib_DiagramaValoresMinimos As Boolean
    Public Property OpcDib_DiagramaValoresMaximos As Boolean
    Public Property OpcDib_DiagramaValoresPuntos As Integer
    Public Property OpcDib_DiagramaValores As Boolean

    Public Property OpcDib_DiagramaMinimos As Boolean
    Public Property OpcDib_DiagramaMaximos As Boolean

#Region "LIMITACION DE LA VISUALIZACIÓN DE LA ESTRUCTURA"

    Public Property OpcDib_LimitarVista As Boolean

    Public Property OpcDib_LimitarVista_Zmax As Double
    Public Property OpcDib_LimitarVista_Zmin As Double

    Public Property OpcDib_LimitarVista_Ymax As Double
    Public Property OpcDib_LimitarVista_Ymin As Double

    Public Property OpcDib_LimitarVista_Xmax As Double
    Public Property OpcDib_LimitarVista_Xmin As Double

    Public Property OpcDib_LimitarVista_YZ As Boolean
    Public Property OpcDib_LimitarVista_XY As Boolean
    Public Property OpcDib_LimitarVista_XZ As Boolean

#End Region


#End Region

#Region "PROPIEDADES DE LECTURA DE RESULTADOS"

    Public Property HipotesisActualNumero() As Integer
        Get
            HipotesisActualNumero = mvarHipotesisActualNumero
        End Get
        Set(ByVal vData As Integer)
            mvarHipotesisActualNumero = vData
        End Set
    End Property

    Public Property HipotesisActualTipo() As Integer
        Get
            HipotesisActualTipo = mvarHipotesisActualTipo
        End Get
        Set(ByVal vData As Integer)
            mvarHipotesisActualTipo = vData
        End Set
    End Property

    Public Property PlanoTrabajo As Integer

    Public Property LeyTensionesFibra() As Integer
        Get
            LeyTensionesFibra = mvarLeyTensionesFibra
        End Get
        Set(ByVal vData As Integer)
            mvarLeyTensionesFibra = vData
        End Set
    End Property

    '0 Envolvte de deformadas seccionales o 1 deformada en la hipótesis concreta
    Public Property LeyDeformadaTipo() As Boolean
        Get
            LeyDeformadaTipo = mvarLeyDeformadaTipo
        End Get
        Set(ByVal vData As Boolean)
            mvarLeyDeformadaTipo = vData
        End Set
    End Property

    'Tipo Minimo o Maximo
    Public Property LeyConcomitanteTipo() As Integer
        Get
            LeyConcomitanteTipo = mvarLeyConcomitanteTipo
        End Get
        Set(ByVal vData As Integer)
            mvarLeyConcomitanteTipo = vData
        End Set
    End Property

    Public Property LeyConcomitanteNombre() As String
        Get
            LeyConcomitanteNombre = mvarLeyConcomitanteNombre
        End Get
        Set(ByVal vData As String)
            mvarLeyConcomitanteNombre = vData
        End Set
    End Property

    Public Property LeyConcomitante() As Integer
        Get
            LeyConcomitante = mvarLeyConcomitante
        End Get
        Set(ByVal vData As Integer)
            mvarLeyConcomitante = vData
        End Set
    End Property

    Public Property LeyDeformadaDireccion() As Integer
        Get
            LeyDeformadaDireccion = mvarLeyDeformadaDireccion
        End Get
        Set(ByVal vData As Integer)
            mvarLeyDeformadaDireccion = vData
        End Set
    End Property

    Public Property LeyActualNombre() As String
        Get
            LeyActualNombre = mvarLeyActualNombre
        End Get
        Set(ByVal vData As String)
            mvarLeyActualNombre = vData
        End Set
    End Property

    Public Property LeyActual() As Integer
        Get
            LeyActual = mvarLeyActual
        End Get
        Set(ByVal vData As Integer)
            mvarLeyActual = vData
        End Set
    End Property

    Public Property LeyConcomitanteSec_x() As Double
        Get
            LeyConcomitanteSec_x = mvarLeyConcomitanteSec_x
        End Get
        Set(ByVal vData As Double)
            mvarLeyConcomitanteSec_x = vData
        End Set
    End Property

    Public Property LeyConcomitanteSecBarra() As Integer
        Get
            LeyConcomitanteSecBarra = mvarLeyConcomitanteSecBarra
        End Get
        Set(ByVal vData As Integer)
            mvarLeyConcomitanteSecBarra = vData
        End Set
    End Property

    Public Property LeyConcomitanteSeccionDada() As Boolean
        Get
            LeyConcomitanteSeccionDada = mvarLeyConcomitanteSeccionDada
        End Get
        Set(ByVal vData As Boolean)
            mvarLeyConcomitanteSeccionDada = vData
        End Set
    End Property

    Public Property EstaCalculadaConPDelta() As Boolean
        Get
            EstaCalculadaConPDelta = mvarEstaCalculadaConPDelta
        End Get
        Set(ByVal vData As Boolean)
            mvarEstaCalculadaConPDelta = vData
        End Set
    End Property

#End Region

#Region "PROPIEDADES TIPO COLECCION"

    ''' <summary>
    ''' Reading this property guarantees that mvarColNudos is not Nothing, and
    ''' ColNudos_Transforma_W3d_W2d relies on that before it indexes the field directly. Assigning
    ''' Nothing only makes the next read create a new empty collection.
    ''' </summary>
    Public Property ColNudos() As ColNudos
        Get
            If mvarColNudos Is Nothing Then mvarColNudos = New ColNudos
            ColNudos = mvarColNudos
        End Get
        Set(ByVal value As ColNudos)
            mvarColNudos = value
        End Set
    End Property

    Public Property ColBarras() As ColBarras
        Get
            If mvarColBarras Is Nothing Then mvarColBarras = New ColBarras
            ColBarras = mvarColBarras
        End Get
        Set(ByVal value As ColBarras)
            mvarColBarras = value
        End Set
    End Property

    Public Property ColEstados() As ColEstados
        Get
            If mvarColEstados Is Nothing Then mvarColEstados = New ColEstados
            ColEstados = mvarColEstados
        End Get
        Set(ByVal vData As ColEstados)
            mvarColEstados = vData
        End Set
    End Property

    Public Property ColCEnvComb() As ColCEnvComb
        Get
            If mvarColCEnvComb Is Nothing Then mvarColCEnvComb = New ColCEnvComb
            ColCEnvComb = mvarColCEnvComb
        End Get
        Set(ByVal vData As ColCEnvComb)
            mvarColCEnvComb = vData
        End Set
    End Property

    Public Property ColCombi() As ColCombi
        Get
            If mvarColCombi Is Nothing Then mvarColCombi = New ColCombi
            ColCombi = mvarColCombi
        End Get
        Set(ByVal vData As ColCombi)
            mvarColCombi = vData
        End Set
    End Property

    Public Property ColEnvol() As ColEnvol
        Get
            If mvarColEnvol Is Nothing Then mvarColEnvol = New ColEnvol
            ColEnvol = mvarColEnvol
        End Get
        Set(ByVal vData As ColEnvol)
            mvarColEnvol = vData
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other collection properties, this getter creates nothing. It returns Nothing
    ''' until a section collection has been assigned.
    ''' </summary>
    Public Property ColSeccion() As ColSecciones
        Get
            ColSeccion = mvarColSeccion
        End Get
        Set(ByVal vData As ColSecciones)
            mvarColSeccion = vData
        End Set
    End Property


    Public Property ColTiposEstado() As ColTiposEstado
        Get
            If mvarColTiposEstado Is Nothing Then mvarColTiposEstado = New ColTiposEstado
            ColTiposEstado = mvarColTiposEstado
        End Get
        Set(ByVal vData As ColTiposEstado)
            mvarColTiposEstado = vData
        End Set
    End Property

    Public Property ColGrupos() As ColGrupos
        Get
            If mvarColGrupos Is Nothing Then mvarColGrupos = New ColGrupos
            ColGrupos = mvarColGrupos
        End Get
        Set(ByVal vData As ColGrupos)
            mvarColGrupos = vData
        End Set
    End Property

    ''' <summary>
    ''' Colección de Ejes de la estructura
    ''' </summary>
    ''' <remarks>Solo para entradas de estructura en modo estático (para el térmico tienen los elementos su propio eje)</remarks>
    Public Property ColEjes As List(Of CEje)

    ''' <summary>
    ''' Auto-property with no initializer, like ColEjes and ColVistas. It is Nothing until assigned
    ''' and is not created on demand the way the collections above are.
    ''' </summary>
    Public Property ColGruposNudosAtados() As List(Of ClGrupoNudosAtados)

    Public Property ColPlanosTrabajo() As ColPlanosTrabajo
        Get
            If mvarColPlanosTrabajo Is Nothing Then mvarColPlanosTrabajo = New ColPlanosTrabajo
            ColPlanosTrabajo = mvarColPlanosTrabajo
        End Get
        Set(ByVal vData As ColPlanosTrabajo)
            mvarColPlanosTrabajo = vData
        End Set
    End Property

#End Region

#Region "PROPIEDADES PARA VISUALIZACION"

    Public Property VO() As __Vista
        Get
            VO = mvarVO
        End Get
        Set(ByVal vData As __Vista)
            mvarVO = vData
        End Set
    End Property

    Public Property VA() As __Vista
        Get
            ' The first read creates a view named "Defecto" of axonometric type, with both numeric
            ' arguments set to zero. Callers therefore always get an active view.
            If mvarVA Is Nothing Then mvarVA = New __Vista("Defecto", __Vista.TiposVista.Axonometrica, 0#, 0#)
            VA = mvarVA
        End Get
        Set(ByVal vData As __Vista)
            mvarVA = vData
        End Set
    End Property

    ''' <summary>
    ''' Definicion de las diferentes vistas que se pueden tener
    ''' </summary>
    Public Property ColVistas As List(Of __Vista)

    ''' <summary>
    ''' Cambio a otra vista definida en la colección
    ''' </summary>
    ''' <param name="VFF"></param>
    Public Function CambiarVista(ByRef VFF As __Vista) As Boolean

        Try
            ' Order matters here: the old view must be saved before VA is replaced. Reading VA
            ' through its getter, instead of mvarVA, makes sure a default view exists, so Clonar
            ' is never called on Nothing, even on the first switch.
            Me.mvarVO = VA.Clonar
            Me.mvarVA = VFF.Clonar

            ' Passing Nothing makes the projection use mvarVA, which is the view just installed on
            ' the line above.
            ColNudos_Transforma_W3d_W2d(Nothing)

            Return True
        Catch ex As Exception
            ' After an exception the error is shown and the function returns False. If the failure
            ' comes after the first assignment, VO already holds the old view even though VA was
            ' not changed.
            MostrarError(ex, "")
        End Try

    End Function

#End Region

#Region "FUNCIONES Y PROPIEDADES PUBLICAS"

    Public Function AplicarTipoGdl(Tipo As TiposGdl) As Boolean

        ' Only Reticulada2D fills the maps. Every other type leaves OrdG, OrdL and mvarGDL as they
        ' were.
        Select Case Tipo

            Case TiposGdl.Articulada2D

            Case TiposGdl.Articulada3D

            Case TiposGdl.Reticulada2D

                ' OrdG is indexed 1 to 6 as VX, VY, VZ, GX, GY, GZ. Each entry gives that global
                ' direction's degree-of-freedom number, and 0 means the direction is dropped. In
                ' this case the kept directions are translation in X and Z and rotation about Y,
                ' numbered 1, 2 and 3.
                mvarOrdG(1) = 1 ' VX
                mvarOrdG(2) = 0 ' VY
                mvarOrdG(3) = 2 ' VZ
                mvarOrdG(4) = 0 ' GX
                mvarOrdG(5) = 3 ' GY
                mvarOrdG(6) = 0 ' GZ

                ' OrdL uses the same 1 to 6 order for local components. It marks dx, dz and thy as
                ' active, which are the three directions kept in OrdG.
                mvarOrdL(1) = True ' dx
                mvarOrdL(2) = False 'dy
                mvarOrdL(3) = True 'dz
                mvarOrdL(4) = False 'thx
                mvarOrdL(5) = True 'thy
                mvarOrdL(6) = False 'thz

                ' Equals the number of nonzero entries written to OrdG above.
                mvarGDL = 3

            Case TiposGdl.Reticulada3D

            Case TiposGdl.Emparrillado

        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Transforma las coordenadas de 3D a la vista (escribe Xp,Zp de la vista)
    ''' </summary>
    ''' <param name="Vista"></param>
    Public Sub ColNudos_Transforma_W3d_W2d(Optional Vista As __Vista = Nothing)
        Dim k As Integer

        Try

            ' With no argument, the projection uses the active view. This is how CambiarVista
            ' calls it after installing a new view.
            If Vista Is Nothing Then Vista = mvarVA

            ' Going through the ColNudos property makes sure mvarColNudos exists before the loop
            ' indexes the field. The node view coordinates Xp and Zp must be computed first,
            ' because the bar midpoints below are averages of them.
            Me.ColNudos.CalcularCoodenadasVista(Vista)

            ' Me.ColBarras likewise creates mvarColBarras when it is missing, so the With block
            ' always works on a live collection. With no bars the loop body never runs. Bars are
            ' indexed from 1.
            For k = 1 To Me.ColBarras.Count
                With mvarColBarras.Item(k)
                    ' The midpoint is the plain average of the two end nodes. For example, NNeg at
                    ' Xp 2.0 and NPos at Xp 6.0 give Xp_PuntoMedio 4.0, and Zp is handled the same
                    ' way.
                    .Xp_PuntoMedio = (mvarColNudos(.NNeg).Xp + mvarColNudos(.NPos).Xp) / 2.0#
                    .Zp_PuntoMedio = (mvarColNudos(.NNeg).Zp + mvarColNudos(.NPos).Zp) / 2.0#
                End With
            Next

        Catch ex As Exception

            MostrarError(ex, "")

        End Try

    End Sub

    ''' <summary>
    ''' Adds the same load value, in one of six directions, to every selected node within load state
    ''' Estado. It returns True only if at least one load was added. Invalid input shows a message
    ''' box and returns False. For example, with nodes 2 and 5 selected, Estado 1 and Direccion1a6
    ''' 3, two loads are added to state 1, one with node index 2 and one with index 5.
    ''' </summary>
    Public Function CargaSeleccionNudos(Estado As Integer, Direccion1a6 As Integer, Valor As Double) As Boolean

        ' Stays False on every path that adds no load, including the message paths and an
        ' exception.
        Dim Carga1 As Boolean

        Try

            ' Reads the field directly, unlike the property-based access in
            ' ColNudos_Transforma_W3d_W2d, so the node collection must already exist.
            If Me.mvarColNudos.Hay_seleccion Then

                Select Case Direccion1a6
                    ' Only directions 1 to 6 are accepted, which matches the six components used
                    ' by OrdG and OrdL. Any other value, such as 0 or 7, goes to the Case Else
                    ' message.
                    Case 1 To 6
                        ' Load states are indexed from 1, so valid values run from 1 to the state
                        ' count. Estado 0, or a value above the count, reports the number and adds
                        ' nothing.
                        If Estado > 0 And Estado <= mvarColEstados.Count Then
                            For I = 1 To Me.mvarColNudos.Count
                                If mvarColNudos(I).Selected Then
                                    Me.mvarColEstados(Estado).ColCargasNudo.Add(Valor, Direccion1a6, I, "")
                                    Carga1 = True
                                End If
                            Next
                        Else
                            MsgBox("Estado incorrecto " & Estado)
                        End If
                    Case Else
                        MsgBox("Dirección de la carga no definida!")
                End Select


            Else
                MsgBox("Seleccione los nudos")
            End If

            Return Carga1

        Catch ex As Exception
            ' After the error is shown, the function ends without a Return and so gives the
            ' Boolean default, False.
            MostrarError(ex, "")
        End Try

    End Function

#End Region

#Region "PROPIEDADES DE TITULOS"

    Property TituloAutor() As String
        Get
            TituloAutor = mvarTituloAutor
        End Get
        Set(ByVal vData As String)
            mvarTituloAutor = vData
        End Set
    End Property

    Property TituloEstructura() As String
        Get
            TituloEstructura = mvarTituloEstructura
        End Get
        Set(ByVal vData As String)
            mvarTituloEstructura = vData
        End Set
    End Property

    Property TituloProyecto() As String
        Get
            TituloProyecto = mvarTituloProyecto
        End Get
        Set(ByVal vData As String)
            mvarTituloProyecto = vData
        End Set
    End Property

    Property TituloSituacion() As String
        Get
            TituloSituacion = mvarTituloSituacion
        End Get
        Set(ByVal vData As String)
            mvarTituloSituacion = vData
        End Set
    End Property

    Property TituloFecha() As String
        Get
            TituloFecha = mvarTituloFecha
        End Get
        Set(ByVal vData As String)
            mvarTituloFecha = vData
        End Set
    End Property

#End Region

#Region "NOMBRE DEL ARCHIVO"

    Property NombreArchivo() As String
        Get
            NombreArchivo = mvarNombreArchivo
        End Get
        Set(ByVal vData As String)
            mvarNombreArchivo = vData
        End Set
    End Property

#End Region

#Region "PROPIEDADES PARA EL CALCULO"

    Property EstaCalculada() As Boolean
        Get
            EstaCalculada = mvarEstaCalculada
        End Get
        Set(ByVal vData As Boolean)
            mvarEstaCalculada = vData
        End Set
    End Property

    Property GDL() As Integer
        Get
            GDL = mvarGDL
        End Get
        Set(ByVal vData As Integer)
            mvarGDL = vData
        End Set
    End Property

    ''' <summary>
    ''' Because this is the Default property, indexing an instance directly, as in est(3), reads
    ''' mvarOrdL(3). After AplicarTipoGdl with Reticulada2D, est(3) is True and est(2) is False.
    ''' </summary>
    Default Property OrdL(I As Integer) As Boolean
        Get
            OrdL = mvarOrdL(I)
        End Get
        Set(ByVal value As Boolean)
            mvarOrdL(I) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the degree-of-freedom number for global direction I. After the Reticulada2D setup,
    ''' OrdG(5) is 3 and OrdG(2) is 0.
    ''' </summary>
    Property OrdG(I As Integer) As Integer
        Get
            OrdG = mvarOrdG(I)
        End Get
        Set(ByVal value As Integer)
            mvarOrdG(I) = value
        End Set
    End Property

    Property NPI() As Integer
        Get
            NPI = mvarNPI
        End Get
        Set(ByVal vData As Integer)
            ' Values of zero or below are replaced with 30 partitions. For example, setting 0 or
            ' -5 stores 30, while setting 12 keeps 12. The replacement happens only in the setter,
            ' so NPI reads 0 until it is first assigned.
            mvarNPI = vData
            If mvarNPI <= 0 Then
                mvarNPI = 30
            End If
        End Set
    End Property

    Public Property Ud_Longitud As String

    ''' <summary>
    ''' Unidades de fuerza
    ''' </summary>
    Public Property Ud_Fza As String

    ''' <summary>
    ''' Hay cambios desde el ultimo grabado
    ''' </summary>
    Property HayCambios() As Boolean
        Get
            HayCambios = mvarHayCambios
        End Get
        Set(ByVal vData As Boolean)
            mvarHayCambios = vData
        End Set
    End Property

    Public Property UsarDefCortante() As Boolean
        Get
            UsarDefCortante = mvarUsarDefCortante
        End Get
        Set(ByVal vData As Boolean)
            mvarUsarDefCortante = vData
            ' Marks unsaved changes on every assignment, even when the value is unchanged. In this
            ' part of the class, no other setter touches HayCambios.
            mvarHayCambios = True
        End Set
    End Property

    Public Property MaxIteraciones2Orden() As Integer
        Get
            MaxIteraciones2Orden = mvarMaxIteraciones2Orden
        End Get
        Set(ByVal vData As Integer)
            mvarMaxIteraciones2Orden = vData
        End Set
    End Property

#End Region


End Class
