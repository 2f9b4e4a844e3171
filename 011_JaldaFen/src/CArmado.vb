Option Strict On
Option Explicit On
Public Class CArmado
    ''' <summary>
    ''' Area de acero en cm2
    ''' </summary>

    Public Property As_cm2 As Double

    Private _U As Double
    Private _V As Double
    Private _uc As Double
    Private _vc As Double

    ''' <summary>
    ''' Coordenada "V" en milimetros
    ''' </summary>
    Public ReadOnly Property V As Double
        Get
            Return _V
        End Get
    End Property

    ''' <summary>
    ''' Coordenada "U" en milimetros.
    ''' </summary>
    Public ReadOnly Property U As Double
        Get
            Return _U
        End Get
    End Property

    Public ReadOnly Property uc As Double
        Get
            Return _uc
        End Get
    End Property

    Public ReadOnly Property vc As Double
        Get
            Return _vc
        End Get
    End Property

    ''' <summary>
    ''' Returns True on every path. Both U and V are computed from the original (uc, vc) pair, so
    ''' neither transformed value feeds into the other.
    ''' </summary>
    Public Function AsignarCoordenadas(ByVal Coord_uc As Double, ByVal Coord_vc As Double, ByVal Area_cm2 As Double, Optional ByVal sistema As __Sistema2D = Nothing) As Boolean
        Me._uc = Coord_uc
        Me._vc = Coord_vc
        ' Writing the backing field of the auto-property As_cm2 bypasses its setter.
        _As_cm2 = Area_cm2
        ' With no system, U and V equal uc and vc, so Punto and Punto_c give the same point.
        If sistema Is Nothing Then
            Me._U = Me._uc
            Me._V = Me._vc
        Else
            Me._U = sistema.calcular_X(Coord_uc, Coord_vc)
            Me._V = sistema.calcular_Y(Coord_uc, Coord_vc)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Punto
    ''' </summary>    
    Public ReadOnly Property Punto As PointF
        Get
            ' CSng narrows to single precision, so read U and V directly where double precision
            ' matters.
            Return New PointF(CSng(_U), CSng(_V))
        End Get
    End Property

    ''' <summary>
    ''' Punto segun las coordenadas
    ''' </summary>
    Public ReadOnly Property Punto_c As PointF
        Get
            Return New PointF(CSng(_uc), CSng(_vc))
        End Get
    End Property

    ''' <summary>
    ''' Barra nula en el origen: la que crea el serializador XML.
    ''' </summary>
    Public Sub New()
        Me.New(0, 0, 0)
    End Sub
    Public Sub New(ByVal Coord_uc As Double, ByVal Coord_vc As Double, ByVal Area_cm2 As Double, Optional ByVal sistema As __Sistema2D = Nothing)
        AsignarCoordenadas(Coord_uc, Coord_vc, Area_cm2, sistema)
    End Sub
End Class
