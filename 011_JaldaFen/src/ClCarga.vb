''' <summary>
''' Propiedades y métodos de las cargas que actúan sobre la estructura. Los efectos de las cargas serán calculadas en la clase <see cref="ClLimiteSeccion"/>.
''' </summary>
Public Class ClCarga

#Region "Propiedades"

    ''' <summary>
    ''' Tipos de esfuerzos a los que puede producir una carga.
    ''' </summary>
    Public Enum TiposEsfuerzos
        Flector
        Axil
        Retraccion
        Termico
        Pretensado
    End Enum
    ''' <summary>
    ''' Si se especifica el tipo de pretensado se considerarán las pérdidas, para obtener las tensiones en las armaduras activas (pasivas pre no)
    ''' </summary>
    Public Enum TiposPretensado
        ''' <summary>
        ''' The first member has value 0, so a new load defaults to Ninguno.
        ''' </summary>
        Ninguno
        Pretesado
        Postesado
    End Enum
    ''' <summary>
    ''' Las duraciones posibles son en instante inicial, al final y a tiempo infinito.
    ''' </summary>
    Public Enum Duraciones
        ''' <summary>
        ''' A new load defaults to SC until DuracionCarga is set.
        ''' </summary>
        SC
        SCi
        SCf
        CP
        CP2
    End Enum

    ''' <summary>
    ''' En el caso de pretensado si se espicifica que sea pret o postes se considerarán las pérdidas correspondientes al determinar las armaduras activas y pasivas pre.
    ''' </summary>
    Public Property TipoPretensado As New TiposPretensado
    Public Property DuracionCarga As Duraciones
    Public Property Nombre As String

    ''' <summary>
    ''' Subsección sobre la que actúa la carga.
    ''' </summary>
    Public Property SeccionAfectada As ClSubseccion
    ''' <summary>
    ''' Subsección sobre la que actúa la carga.
    ''' </summary>
    Public Property ActuaSobre As ClSubseccion

    ''' <summary>
    ''' Tipo de esfuerzos que produce la carga en cada subsección, sirve para obtener los coeficientes de fluencia, retracción, etc...
    ''' </summary>
    Public Property TipoEsfuerzo As TiposEsfuerzos
    ''' <summary>
    ''' Valor de la acción introducida por el usuario.
    ''' </summary>
    Public Property ValorAccion As Double
    ''' <summary>
    ''' Read-only. Set ValorAccion instead.
    ''' </summary>
    Public ReadOnly Property ValorAccion_T As Double
        Get
            ' Divides by standard gravity, 9.80665 m/s², so a value of 98.0665 reads as 10. It is
            ' recomputed on every read and always follows ValorAccion.
            Return ValorAccion / gl_g
        End Get
    End Property
    ''' <summary>
    ''' Si la carga es una acción de retracción o térmica se especfica la profundidad de la carga o acción.
    ''' </summary>
    Public Property ProfAccion_m As Double

    ''' <summary>
    ''' Porcentaje de relajación, depende del tipo de acero y de la duración de la carga.
    ''' </summary>
    Public Property Pret_PorcRelajacion As Double
    Public Property Pret_AlfaGrados As Double

#End Region

    ''' <summary>
    ''' Nothing is initialised here: the numbers start at 0, Nombre and both subsections at Nothing,
    ''' and the enums at their first member.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
