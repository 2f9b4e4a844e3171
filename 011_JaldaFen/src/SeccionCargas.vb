' Stores load combinations and describes a linear strain plane across a section depth.
' ClIncrementoCarga keeps index-parallel arrays of load numbers, coefficients and loads to
' bracket, read from index 1 upward. It builds a text formula from them and finds a load's rank
' among the used slots. ClPlanoDeformacion measures positions X from the minimum fiber and gives
' strain as curvature times the distance from the neutral fiber. Its constructor and its two
' change methods store inputs, then rederive either the neutral fiber position or its distance to
' G, so both stay consistent.
Imports EVROLIN
Imports MITEVEX
Imports SW.Util
Imports BelreMex

Public Class ClIncrementoCarga
    Public _Nombre As String
    ''' <summary>
    ''' A zero entry marks an unused slot. Index 0 is never read by the loops below.
    ''' </summary>
    Public _Cargas As Integer()
    Public _Omitir As Integer()
    ''' <summary>
    ''' Read by index alongside _Cargas, so it needs at least as many slots as _Cargas.
    ''' </summary>
    Public _Coeficientes As Double()
    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(ByVal value As String)
            _Nombre = value
        End Set
    End Property

    ''' <summary>
    ''' Gives the 1-based rank of Carga among the nonzero slots. For _Cargas = {0,5,0,7} and Carga =
    ''' 7, the rank counts 5 and then 7, so it returns 2. An absent load or a null array gives 0.
    ''' </summary>
    Public ReadOnly Property OrdenCarga(ByVal Carga As Integer) As Integer
        Get
            Dim I As Integer = 0
            Dim J As Integer = 0
            If _Cargas Is Nothing Then Return 0
            For J = 1 To _Cargas.GetUpperBound(0)
                If _Cargas(J) <> 0 Then
                    I = I + 1
                    If _Cargas(J) = Carga Then
                        Return I
                    End If
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' Builds a "+"-joined formula in which a coefficient of 1 is left out. For _Cargas {0,3,4},
    ''' _Coeficientes {0,1,1.5} and Omitir {0,4}, it gives "[3]+(1.5*[4])".
    ''' </summary>
    Public ReadOnly Property ListaCargas() As String
        Get
            If _Cargas Is Nothing Then Return ""
            Dim S As String = ""
            For J As Integer = 1 To _Cargas.GetUpperBound(0)
                If _Cargas(J) <> 0 Then
                    If S <> "" Then S = S & "+"
                    Dim Str As String = ""
                    If _Coeficientes(J) = 1 Then
                    Else
                        ' ToString follows the current culture, so the decimal separator can be a
                        ' comma.
                        Str = _Coeficientes(J).ToString & "*"
                    End If
                    Str = Str & "[" & _Cargas(J).ToString & "]"
                    ' Loads listed in Omitir are still shown, but wrapped in parentheses.
                    If HayQueOmitir(_Cargas(J)) Then
                        S = S & "(" & Str & ")"
                    Else
                        S = S & Str
                    End If
                End If
            Next
            Return S
        End Get
    End Property
    Public Property Cargas() As Integer()
        Set(ByVal value As Integer())
            _Cargas = value
        End Set
        Get
            ' A missing array becomes a one-slot array, so callers get a non-null array whose
            ' loops from index 1 run zero times.
            If _Cargas Is Nothing Then ReDim _Cargas(0)
            Return _Cargas
        End Get
    End Property
    Public Property Coeficientes() As Double()
        Set(ByVal value As Double())
            _Coeficientes = value
        End Set
        Get
            If _Coeficientes Is Nothing Then ReDim _Coeficientes(0)
            Return _Coeficientes
        End Get
    End Property
    Public Property Omitir() As Integer()
        Set(ByVal value As Integer())
            _Omitir = value
        End Set
        Get
            If _Omitir Is Nothing Then ReDim _Omitir(0)
            Return _Omitir
        End Get
    End Property
    ''' <summary>
    ''' Compares a load number with Omitir from index 1. On an exception it reports the error and
    ''' returns False by default.
    ''' </summary>
    Public Function HayQueOmitir(ByVal Orden As Integer) As Boolean
        Try
            For i As Integer = 1 To Omitir.GetUpperBound(0)
                If Omitir(i) = Orden Then Return True
            Next
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

End Class

''' <summary>
''' Plano de deformaciones - Plano de Defor - Define un 'MonPlan'. Como no predice el diagrama tensional no puede 'EquilibrarAxil'
''' </summary>
Public Class ClPlanoDeformacion
    Private _V_G As Double
    Private _V_Min As Double
    Private _V_Max As Double
    ''' <summary>
    ''' Position of G measured from the minimum fiber, so it equals VG - VMin.
    ''' </summary>
    Private _X_G As Double
    ''' <summary>
    ''' Kept as X_G - X_FN, so it is positive when the neutral fiber lies below G.
    ''' </summary>
    Private _Dist_G_FN As Double
    Private _X_FN As Double
    Private _Curvatura As Double
    Private _Eps_G As Double
    Private _TetaGrados As Double
    Private _CantoH As Double

    ''' <summary>
    ''' Passes the distance and curvature rather than _X_FN, so the copy rederives its neutral fiber
    ''' in its own constructor.
    ''' </summary>
    Public Function Clonar() As ClPlanoDeformacion
        Try
            Dim NewPlano As New ClPlanoDeformacion(_V_G, _V_Min, _V_Max, _Dist_G_FN, _Curvatura, _Eps_G, _TetaGrados)
            Return NewPlano
        Catch ex As Exception
            MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    Public ReadOnly Property TetaGrados() As Double
        Get
            Return _TetaGrados
        End Get
    End Property
    Public ReadOnly Property TetaRad() As Double
        Get
            ' Converts degrees to radians, so 90 gives π/2.
            Return _TetaGrados / 180 * Math.PI
        End Get
    End Property
    Public ReadOnly Property CantoH() As Double
        Get
            Return _CantoH
        End Get
    End Property

    Public ReadOnly Property V_G() As Double
        Get
            Return _V_G
        End Get
    End Property

    Public ReadOnly Property V_Min() As Double
        Get
            Return _V_Min
        End Get
    End Property

    Public ReadOnly Property V_Max() As Double
        Get
            Return _V_Max
        End Get
    End Property

    Public ReadOnly Property X_G() As Double
        Get
            Return _X_G
        End Get
    End Property
    Public ReadOnly Property Curvatura() As Double
        Get
            Return _Curvatura
        End Get
    End Property
    Public ReadOnly Property Eps_G() As Double
        Get
            ' When curvature is effectively zero the stored uniform strain is returned. Otherwise
            ' the strain at G comes from the linear plane.
            If Math.Abs(_Curvatura) < 1 / 100000000000.0# Then
                Return _Eps_G
            Else
                Return Deformacion(X_G)
            End If
        End Get
    End Property
    Public ReadOnly Property X_FN() As Double
        Get
            ' With no curvature there is no neutral fiber, so a far sentinel is returned instead.
            ' Positive strain puts it at -999999, and any other strain puts it at 999999.
            If Curvatura = 0 Then
                If Eps_G > 0 Then
                    Return -999999
                Else
                    Return 999999
                End If
            Else
                Return _X_FN
            End If
        End Get
    End Property

    Public ReadOnly Property Deformacion(ByVal X As Double) As Double
        Get
            If Curvatura = 0 Then
                Return _Eps_G
            End If
            ' Strain is linear in the distance from the neutral fiber. With curvature 0.001 and
            ' X_FN = 10, X = 30 gives 0.02 and X = 5 gives -0.005.
            Dim D As Double = X - X_FN
            If D = 0 Then Return 0
            Return _Curvatura * D 'D es negativa si la fibra está traccionada
        End Get
    End Property

    ''' <summary>
    ''' Cambiar el plano de deformación 
    ''' </summary>
    ''' <param name="DistFN_G">Distancia +/- de la fibra neutra (FN) al centro de grabedad (G) de la sección</param>
    Public Function CambiarCurvatura_D_FN_G(ByVal DistFN_G As Double, ByVal CurvaturaPlano As Double, ByVal EpsG As Double) As Boolean
        Try
            '' La relación entre ángulo de deformacione se mantiene
            _Dist_G_FN = DistFN_G
            _Curvatura = CurvaturaPlano
            _Eps_G = EpsG
            ' Rederives _X_FN from the new distance. If an exception occurs, the result is False
            ' by default.
            Return CalcularDado_DistFN_G()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function CambiarCurvatura_XFN(ByVal XFN As Double, ByVal CurvaturaPlano As Double, ByVal EpsG As Double) As Boolean
        Try
            '' La relación entre ángulo de deformacione se mantiene
            _X_FN = XFN
            _Curvatura = CurvaturaPlano
            _Eps_G = EpsG
            ' Rederives _Dist_G_FN from the new neutral fiber position.
            Return CalcularDado_XFN()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Function CalcularDado_XFN() As Boolean
        Try
            CalcularEpsilonG()
            ' If the curvature was just snapped to 0, X_FN returns the sentinel, so the distance
            ' becomes about ±999999.
            _Dist_G_FN = _X_G - X_FN
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Function CalcularEpsilonG() As Boolean
        ' Curvatures below 1e-7 in magnitude are forced to exactly 0, keeping the given _Eps_G.
        ' Any larger curvature replaces _Eps_G with the plane's strain at G.
        If Math.Abs(_Curvatura) < 1 / 10000000.0# Then
            _Curvatura = 0
        Else
            _Eps_G = Deformacion(_X_G)
        End If
        Return True
    End Function
    Private Function CalcularDado_DistFN_G() As Boolean
        Try
            CalcularEpsilonG()
            If _Curvatura = 0 Then
                ' With zero curvature the getter returns the sentinel for the strain sign, so the
                ' field stores ±999999.
                _X_FN = X_FN
            Else
                _X_FN = _X_G - _Dist_G_FN
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Classifies the plane as 1, 3 or 5. With CantoH 50, X_FN = -5 gives 1, X_FN = 20 gives 3 and
    ''' X_FN = 60 gives 5. A flat plane gives 5 for negative strain and 1 otherwise.
    ''' </summary>
    Public ReadOnly Property Dominio() As Integer
        Get
            If Math.Abs(_Curvatura) < 1 / 10000000.0# Then
                If _Eps_G < 0 Then
                    Return 5
                Else
                    Return 1
                End If
            End If
            If X_FN < 0 Then
                Return 1
            ElseIf X_FN > _CantoH Then
                Return 5
            Else
                Return 3
            End If
        End Get
    End Property

    Public Sub New(ByVal VG As Double, ByVal VMin As Double, ByVal VMax As Double, ByVal Dist_G_FN As Double, ByVal CurvaturaPlano As Double, Optional ByVal EpsilonG As Double = 0, Optional ByVal TetaGrados As Double = 0)
        Try
            ' With VMin -20, VMax 30 and VG 5, CantoH is 50 and X_G is 25. A Dist_G_FN of 10 then
            ' places X_FN at 15.
            _CantoH = VMax - VMin
            _V_G = VG
            _V_Min = VMin
            _V_Max = VMax
            _X_G = VG - VMin
            _Dist_G_FN = Dist_G_FN
            _Eps_G = EpsilonG
            _Curvatura = CurvaturaPlano
            _TetaGrados = TetaGrados
            ' Must run last, because it reads X_G, the curvature and the distance that were
            ' assigned above.
            CalcularDado_DistFN_G()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

End Class
