''' <summary>
''' Sistema de coordenadas 2D local de un contorno: origen (X_Origen, Y_Origen) y giro en grados
''' respecto a los ejes de la sección. calcular pasa de coordenadas locales (uc, vc) a las de la
''' sección (U, V); calculoInverso hace lo contrario.
''' </summary>
Public Class __Sistema2D

    ''' <summary> Punto en coordenadas de la sección </summary>
    Public Structure Punto
        Public X As Double
        Public Y As Double
    End Structure

    Public Property X_Origen As Double
    Public Property Y_Origen As Double
    Public Property giroGrados As Double

    ''' <summary>Sistema en el origen, sin giro: el que crea el serializador XML.</summary>
    Public Sub New()
    End Sub

    Public Sub New(X_Origen_ As Double, Y_Origen_ As Double, giroGrados_ As Double)
        X_Origen = X_Origen_
        Y_Origen = Y_Origen_
        giroGrados = giroGrados_
    End Sub

    Private ReadOnly Property Coseno As Double
        Get
            Return Math.Cos(giroGrados * Math.PI / 180)
        End Get
    End Property
    Private ReadOnly Property Seno As Double
        Get
            Return Math.Sin(giroGrados * Math.PI / 180)
        End Get
    End Property

    Public Function calcular_X(xc As Double, yc As Double) As Double
        Return X_Origen + xc * Coseno - yc * Seno
    End Function
    Public Function calcular_Y(xc As Double, yc As Double) As Double
        Return Y_Origen + xc * Seno + yc * Coseno
    End Function
    Public Function calcular(xc As Double, yc As Double) As Punto
        Return New Punto With {.X = calcular_X(xc, yc), .Y = calcular_Y(xc, yc)}
    End Function
    ''' <summary> Coordenada local x del punto (X, Y) de la sección </summary>
    Public Function calculoInverso_x(X As Double, Y As Double) As Double
        Return (X - X_Origen) * Coseno + (Y - Y_Origen) * Seno
    End Function
    Public Function calculoInverso_y(X As Double, Y As Double) As Double
        Return -(X - X_Origen) * Seno + (Y - Y_Origen) * Coseno
    End Function
    Public Function clon() As __Sistema2D
        Return New __Sistema2D(X_Origen, Y_Origen, giroGrados)
    End Function
End Class
