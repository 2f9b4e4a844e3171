Option Strict Off

Imports System.Math
Imports DevExpress.XtraEditors
Imports SW.Util

Public Class CEje


    Dim _W2 As Double
    Dim _W1 As Double
    Dim _V2 As Double
    Dim _V1 As Double
    Dim _Todo As Boolean
    Dim _Hasta As Double
    Dim _Desde As Double
    Dim _Plano As String
    Dim _Nombre As String

#Region "Propiedades"

    Property W2() As Double
        Get
            Return (_W2)
        End Get
        Set(ByVal Value As Double)
            _W2 = Value
        End Set
    End Property
    Property W1() As Double
        Get
            Return (_W1)
        End Get
        Set(ByVal Value As Double)
            _W1 = Value
        End Set
    End Property
    Property V2() As Double
        Get
            Return (_V2)
        End Get
        Set(ByVal Value As Double)
            _V2 = Value
        End Set
    End Property
    Property V1() As Double
        Get
            Return (_V1)
        End Get
        Set(ByVal Value As Double)
            _V1 = Value
        End Set
    End Property
    Property Todo() As Boolean
        Get
            Return (_Todo)
        End Get
        Set(ByVal Value As Boolean)
            _Todo = Value
        End Set
    End Property
    Property Hasta() As Double
        Get
            Return (_Hasta)
        End Get
        Set(ByVal Value As Double)
            _Hasta = Value
        End Set
    End Property
    Property Desde() As Double
        Get
            Return (_Desde)
        End Get
        Set(ByVal Value As Double)
            _Desde = Value
        End Set
    End Property
    Property Plano() As String
        Get
            Return (_Plano)
        End Get
        Set(ByVal Value As String)
            _Plano = Value
        End Set
    End Property
    Property Nombre() As String
        Get
            Return (_Nombre)
        End Get
        Set(ByVal Value As String)
            _Nombre = Value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Plane pairs are XY with PlanoTrabajo 2, XZ with 0, and YZ with 1. Any other Plano string
    ''' leaves the outputs unchanged and returns False.
    ''' </summary>
    Public Function CoordenadasExtremos(ByRef Estr As ClEstructura, ByRef PlanoTrabajo As Integer, ByRef X1r As Double, ByRef Y1r As Double, ByRef Z1R As Double, ByRef X2r As Double, ByRef Y2r As Double, ByRef Z2R As Double) As Boolean
        Try

            Dim VP As Boolean
            Select Case Plano
                Case "XY"
                    X1r = V1
                    Y1r = W1
                    ' The fixed session coordinate fills the axis perpendicular to the plane, so
                    ' both endpoints share it.
                    Z1R = Estr.Sesion.CoordenadaFija
                    X2r = V2
                    Y2r = W2
                    Z2R = Estr.Sesion.CoordenadaFija
                    If PlanoTrabajo = 2 Then VP = True
                Case "XZ"
                    X1r = V1
                    Y1r = Estr.Sesion.CoordenadaFija
                    Z1R = W1
                    X2r = V2
                    Y2r = Estr.Sesion.CoordenadaFija
                    Z2R = W2
                    If PlanoTrabajo = 0 Then VP = True
                Case "YZ"
                    X1r = Estr.Sesion.CoordenadaFija
                    Y1r = V1
                    Z1R = W1
                    X2r = Estr.Sesion.CoordenadaFija
                    Y2r = V2
                    Z2R = W2
                    If PlanoTrabajo = 1 Then VP = True
            End Select


            If Estr.Sesion.CoordenadaFija >= Desde And Estr.Sesion.CoordenadaFija <= Hasta Or Todo = True Then

            Else
                VP = False
            End If

            Return (VP)
        Catch ex As Exception
            ' After the error is shown, the function returns the default False.
            MostrarError(ex, "")
        End Try
    End Function

End Class
