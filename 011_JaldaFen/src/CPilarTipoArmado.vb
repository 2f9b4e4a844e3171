' Stores a column reinforcement type and computes its total steel area from the bar diameter, the
' bars per face and a corner increment.
Imports MITEVEX

Public Class CPilarTipoArmado
    Property RecMecanico As Double
    Property Canto_maximo As Double
    Property Canto_minimo As Double
    Property Ancho_maximo As Double
    Property Ancho_minimo As Double
    Property Incremento_As_Esquinas As Double
    Property Diametro_redondos As Double
    Property n_Redondos_cara_lateral As Integer
    Property n_Redondos_cara_superior As Integer
    Property Orden As Integer
    Property Nombre As String

    Function DimeAsTotal_cm2() As Double
        Try
            Dim AsRed_cm2 = System.Math.PI * (Diametro_redondos / 10 / 2) ^ 2
            ' Lateral and upper counts are summed, reduced by two and doubled, so 3 and 4 give
            ' (3+4-2)*2 = 10 bars. Four times the corner increment is then added, and after an
            ' error is shown the result is 0.
            Dim n_redondos = (n_Redondos_cara_lateral + n_Redondos_cara_superior - 2) * 2
            Return AsRed_cm2 * n_redondos + (4 * Incremento_As_Esquinas)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
End Class
