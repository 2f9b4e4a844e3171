' A section vertex keeps local coordinates uc, vc and a radius, plus global coordinates U, V
' derived from them through an optional coordinate system; without a system, U and V copy the
' local values. The perimeter bar count is stored as given but never reads back below 2.
Imports MITEVEX

Public Class __Vertice
    Private _U As Double
    Private _V As Double
    Private _uc As Double
    Private _vc As Double
    Private _radio As Double
    ''' <summary>
    ''' A stored 0, the constructor default, reads back as 2.
    ''' </summary>
    Public Property numeroRedondosArmadoPerimetral As Integer
        Get
            Return Math.Max(_numeroRedondosArmadoPerimetral, 2)
        End Get
        Set(value As Integer)
            _numeroRedondosArmadoPerimetral = value
        End Set
    End Property
    Private _numeroRedondosArmadoPerimetral As Integer
    ReadOnly Property radio As Double
        Get
            Return _radio
        End Get
    End Property
    ReadOnly Property V As Double
        Get
            Return _V
        End Get
    End Property
    ReadOnly Property U As Double
        Get
            Return _U
        End Get
    End Property
    ReadOnly Property uc As Double
        Get
            Return _uc
        End Get
    End Property
    ReadOnly Property vc As Double
        Get
            Return _vc
        End Get
    End Property


    ''' <summary>
    ''' Recomputes U and V from the current local coordinates, and the result tells whether a system
    ''' was applied.
    ''' </summary>
    Public Function calcular(sistema As __Sistema2D) As Boolean
        If sistema Is Nothing Then
            _U = _uc
            _V = _vc
            Return False
        Else
            Dim c = sistema.calcular(_uc, _vc)
            _U = c.X
            _V = c.Y
            Return True
        End If
    End Function
    ''' <summary>
    ''' Sets both coordinate pairs directly without a transform, which lets clon keep U and V even
    ''' though the copy is built with no system.
    ''' </summary>
    Protected Friend Function asignarCoordenadas(uc_ As Double, vc_ As Double, radio_ As Double, U_ As Double, V_ As Double) As Boolean
        _uc = uc_
        _vc = vc_
        _U = U_
        _V = V_
        _radio = radio_
    End Function
    Public Function asignarCoordenadas(uc_ As Double, vc_ As Double, radio_ As Double, sistema As __Sistema2D) As Boolean
        _uc = uc_
        _vc = vc_
        _radio = radio_
        If sistema Is Nothing Then
            _U = _uc
            _V = _vc
        Else
            _U = sistema.calcular_X(uc_, vc_)
            _V = sistema.calcular_Y(uc_, vc_)
        End If
    End Function
    ''' <summary>
    ''' U and V are narrowed to Single for PointF, so drawing points lose precision compared with
    ''' the stored Doubles.
    ''' </summary>
    ReadOnly Property punto As System.Drawing.PointF
        Get
            Dim p As New System.Drawing.PointF(_U, _V)
            Return p
        End Get
    End Property
    ReadOnly Property punto_c As System.Drawing.PointF
        Get
            Dim p As New System.Drawing.PointF(_uc, _vc)
            Return p
        End Get
    End Property
    Function clon() As __Vertice
        Dim c As New __Vertice(uc, vc, radio, Nothing, numeroRedondosArmadoPerimetral)
        c.asignarCoordenadas(_uc, _vc, _radio, _U, _V)
        Return c
    End Function
    ''' <summary>
    ''' Vértice en el origen: el que crea el serializador XML.
    ''' </summary>
    Public Sub New()
        Me.New(0, 0, 0)
    End Sub
    ''' <summary>
    ''' Coordinates are assigned through the public overload, so U and V are transformed at
    ''' construction when a system is given.
    ''' </summary>
    Public Sub New(uc_ As Double, vc_ As Double, radio_ As Double, Optional sistema As __Sistema2D = Nothing, Optional numeroRedondosArmadoPerimetral_ As Integer = 0)
        asignarCoordenadas(uc_, vc_, radio_, sistema)
        _numeroRedondosArmadoPerimetral = numeroRedondosArmadoPerimetral_
    End Sub
End Class
