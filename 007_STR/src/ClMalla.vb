''' <summary>
''' Malla de puntos del plano de trabajo (ClSesion.Malla): la dibuja ModDibujo.D_GRID y, con
''' Alinear, el puntero se lleva al punto de la malla más cercano (Snap_To_Grid). Se edita en FMalla.
''' </summary>
Public Class ClMalla

    Public Property Mostrar As Boolean
    Public Property Alinear As Boolean
    ''' <summary>Límites tomados de los nudos (ColNudos.Limites) o los de GridMin/GridMax.</summary>
    Public Property GridDimAuto As Boolean = True
    Public Property GridMin1 As Double
    Public Property GridMax1 As Double = 10
    Public Property GridMin2 As Double
    Public Property GridMax2 As Double = 10
    Public Property OrigenX As Double
    Public Property OrigenY As Double
    Public Property OrigenZ As Double
    Public Property PasoX As Double = 1
    Public Property PasoY As Double = 1
    Public Property PasoZ As Double = 1
    Public Property TamaPunto As Single = 1

    ''' <summary>
    ''' Con Alinear, pasa el punto de pantalla Xs, Ys al punto de la malla más cercano del plano de
    ''' trabajo (plano 0: X-Z, 1: Y-Z, 2: X-Y).
    ''' </summary>
    Public Function Snap_To_Grid(ByRef Estr As ClEstructura, ByRef Xs As Single, ByRef Ys As Single) As Boolean
        Try
            If Not Alinear Then Return False
            Dim X, Y, Z As Double
            If Not Estr.VA.Tr_SCREEN_W3D(Estr.PlanoTrabajo, Estr.Sesion.CoordenadaFija, Xs, Ys, X, Y, Z) Then Return False
            Select Case Estr.PlanoTrabajo
                Case 0
                    X = Redondear(X, OrigenX, PasoX)
                    Z = Redondear(Z, OrigenZ, PasoZ)
                Case 1
                    Y = Redondear(Y, OrigenY, PasoY)
                    Z = Redondear(Z, OrigenZ, PasoZ)
                Case 2
                    X = Redondear(X, OrigenX, PasoX)
                    Y = Redondear(Y, OrigenY, PasoY)
            End Select
            Return Estr.VA.Tr_W3D_SCREEN(X, Y, Z, Xs, Ys)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Shared Function Redondear(V As Double, Origen As Double, Paso As Double) As Double
        If Paso = 0 Then Return V
        Return Origen + Math.Round((V - Origen) / Paso) * Paso
    End Function

End Class
