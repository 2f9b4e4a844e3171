''' <summary>
''' Enumeraciones del programa (antes STR.ModEnum / STR.Constantes). Los valores son los enteros
''' que el resto del código compara y los códigos de dirección que guardan los archivos .str.
''' </summary>
Module ModEnum

#Region "Direcciones de carga"
    ''' <summary>Fuerzas: 1 a 3 en ejes locales de la barra, 7 a 9 en ejes globales X, Y, Z (CBarra.PTrans).</summary>
    Public Enum EN_Dir As Integer
        X = 1
        Y = 2
        Z = 3
        XmY = 7
        XmZ = 8
        YmZ = 9
    End Enum
    ''' <summary>Momentos: 4 a 6 en ejes locales de la barra, 10 a 12 en ejes globales X, Y, Z (CBarra.PTrans).</summary>
    Public Enum EN_DirMom As Integer
        Ma1 = 4
        Mb2 = 5
        Mb3 = 6
        MaXmY = 10
        MaXmZ = 11
        MaYmZ = 12
    End Enum
    ''' <summary>Dirección de la carga móvil (FCargaMovil): perpendicular a la barra, eje local z.</summary>
    Public Enum EDT As Integer
        BARRA = 3
    End Enum
    Public Enum EN_Esf As Integer
        Nx = 1
        Qy = 2
        Qz = 3
        Tx = 4
        My = 5
        Mz = 6
    End Enum
    ''' <summary>Valor de Rotula al crear una barra (ColBarras.Add): sin rótulas.</summary>
    Public Enum EN_TipoBarra As Integer
        Recta = 0
    End Enum
#End Region

#Region "Fases del programa (ModGlobal.Fase)"
    ''' <summary>
    ''' 0 normal, 1 nudos, 2-3 barras, 12 borrar nudos, 13 borrar apoyos, 51-56 cargas en nudos,
    ''' 100-129 apoyos, 152-153 copiar, 301-307 diagramas (300 + LeyActual), 309 línea de
    ''' influencia, 310 deformada, 311 cálculo de líneas de influencia.
    ''' </summary>
    Public Enum FaseSTR As Integer
        Fase0_Inicial = 0
        Fase13_Apoyos = 13
        Fase309_LineaInfluencia = 309
    End Enum
    Public Enum FasesNo As Integer
        NO = 0
        CARGAR_PX = 51
        CARGAR_PY = 52
        CARGAR_PZ = 53
        CARGAR_MX = 54
        CARGAR_MY = 55
        CARGAR_MZ = 56
        ''' <summary>Diagrama de flectores My (300 + 5), la flexión en el plano XZ que redistribuye RedistribuirMomentos.</summary>
        DIAGR_ESFUERZOS = 305
    End Enum
    Public Enum Fases As Integer
        preProcesoMenu_ = 300
        CalculoDiagramaAcciones_ = 301
    End Enum
    ''' <summary>Fases de apoyo (FMain.Input_support); los botones de la barra de apoyos las activan.</summary>
    Public Enum itFase_4_Apoyos As Integer
        Apoyo_General = 100
        Apoyo_FijoXYZ = 101
        Apoyo_Desplazamiento_Horizontal = 102
        Apoyo_Desplazamiento_Vertical = 103
        Apoyo_Empotramiento = 104
        Apoyo_EMPOTRAMIENTO_LIBRE_EJE_XY = 105
        Apoyo_EMPOTRAMIENTO_LIBRE_EJE_Z = 106
        MuelleDespZ = 110
        MuelleDespX = 111
        MuelleGiroEje_Y = 112
        Apoyo_Imponer_DespZ = 120
        Apoyo_Imponer_DespX = 121
        Apoyo_Imponer_GiroEje_Y = 122
    End Enum
    ''' <summary>
    ''' Modos de visualización de FMain (Visu). 11 es la selección que fuerza TS_Seleccionar; 7, 8
    ''' y 9 esperan el primer clic; 6, 10 y 12 redibujan al mover el ratón (rectángulo o
    ''' desplazamiento) y terminan al soltar el botón; 13 es la selección por número de nudo.
    ''' </summary>
    Public Enum VisuNo As Integer
        SELEC_W_Paso2 = 6
        ZOOM_Vent1 = 7
        PANTALLA_CENTRAR = 8
        PANTALLA_DESPLAZAR_PASO2 = 9
        PANTALLA_DESPLAZAR = 10
        SELEC_W = 11
        ZOOM_Vent2 = 12
        SELECC_BARRA_CON_NBARRA = 14
        SELEC_BARRA_WINDOWS = 15
    End Enum
#End Region

#Region "Hipótesis y leyes"
    ''' <summary>0 estado, 1 envolvente de estados, 2 combinación, 3 envolvente de combinaciones, 4 líneas de influencia.</summary>
    Public Enum TipoHipotesis As Integer
        ESTADOS = 0
        PP = 0
        Envolvente = 1
        Combinacion = 2
        CombinacionNormal = 2
        SC = 2
        EnvolventeCombinacion = 3
        ENVOLVENTE_COMBINACION = 3
        Otras = 3
        Desplaza = 4
    End Enum
    Public Enum TipoHipótesis As Integer
        EST_PP = 0
    End Enum
    Public Enum Tipo_Hip As Integer
        Estado = 0
    End Enum
    Public Enum TipoHipotesisEsfuerzo As Integer
        ESTADO = 0
        SITUACION = 2
    End Enum
    Public Enum cNumHipótesis As Integer
        Ninguna = 0
    End Enum
    ''' <summary>Leyes (ClEstructura.LeyActual, radios de FDiagrama): 0 deformada, 1 a 6 esfuerzos, 7 tensiones.</summary>
    Public Enum cLeyActual As Integer
        Deformada = 0
        Nxx = 1
        Qy = 2
        Qz = 3
        Tx = 4
        My = 5
        Mz = 6
        T = 7
    End Enum
    Public Enum LeyNo As Integer
        DEFORMADA = 0
    End Enum
    Public Enum cLeyDeformadaDireccion As Integer
        dirX = 1
        dirY = 2
        dirZ = 3
    End Enum
    Public Enum DirXYZ As Integer
        X = 1
        Y = 2
        Z = 3
    End Enum
    ''' <summary>
    ''' Leyes de las vigas del plano XZ que se escriben en el archivo .FLX (ClEstructura.ArmadoFlexion): el
    ''' cortante Qz y el flector My de la flexión en el plano.
    ''' </summary>
    Public Enum TiposCalculo As Integer
        Cortante = 3
        FlexionPlano = 5
    End Enum
#End Region

#Region "Planos de trabajo (__Vista.Tr_SCREEN_W3D)"
    ''' <summary>0: Y fija, 1: X fija, 2: Z fija.</summary>
    Public Enum PlanoTrabajo As Integer
        PTYZ = 0
        PTXZ = 1
        PTXY = 2
    End Enum
    Public Enum PlanosTrabajo As Integer
        XY = 0
        YZ = 1
    End Enum
    ''' <summary>Orden de los elementos de TSC_Plano.</summary>
    Public Enum itEjesCartesiano3D As Integer
        X = 0
        Y = 1
        Z = 2
    End Enum
#End Region

#Region "Idioma"
    ''' <summary>ClSesion.Idioma (antes también enumIdioma, TIdioma y EIdioma).</summary>
    Public Enum Idioma As Integer
        Español = 0
        Ingles = 1
    End Enum
#End Region

End Module
