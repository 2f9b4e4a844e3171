' Holds the section, length and material data of a compressed concrete member and works out its
' buckling eccentricity by two methods. AsignaVariables loads geometry and material, the two
' dialog methods let the user edit the analysis settings, and both calculation methods get
' slenderness from CalcEsbeltedMecanica and the first-order eccentricity from DimeExcEquivalente.
' That helper rewrites e1_m and e2_m in place, so after any calculation they hold the clamped,
' ordered end eccentricities rather than the values passed in. Units are tonnes and metres
' throughout.
Imports SW.Util

Public Class EHE_Pandeo
    Property Ec_T_m2 As Double
    Property fcd_T_m2 As Double
    Property AplicarExcMinima As Boolean
    Property Alfa As Double
    Property Long_m As Double
    Property e2_m As Double
    Property e1_m As Double
    Property h_m As Double
    Property I_m4 As Double
    Property A_m2 As Double
    Property Traslacional As Boolean
    Property Epsilon As Double
    Property FactorArmadoBeta As Double
    Property ey As Double

    ''' <summary>
    ''' Copies four settings into the settings dialog and reads them back once it closes, so the
    ''' dialog's values always replace these properties.
    ''' </summary>
    Function MostrarPropiedades() As Boolean
        Try
            With New FPandeoParametros
                .FactorArmadoBeta = Me.FactorArmadoBeta
                .Traslacional = Me.Traslacional
                .Epsilon = Me.Epsilon
                .AplicarExcMinima = Me.AplicarExcMinima
                .ShowDialog()
                Me.FactorArmadoBeta = .FactorArmadoBeta
                Me.Traslacional = .Traslacional
                Me.Epsilon = .Epsilon
                Me.AplicarExcMinima = .AplicarExcMinima
            End With
        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Function

    Function MostrarPantalla() As Boolean
        Try
            With New FPandeo
                .ey = Me.ey
                .Traslacional = Me.Traslacional
                .Epsilon = Me.Epsilon
                .FactorArmadoBeta = Me.FactorArmadoBeta

                ' Section and length values go to the form as text. Only the reinforcement factor,
                ' sway flag and strain are read back, so ey and any edited text are not returned.
                .t_area.Text = A_m2.ToString
                .t_inercia.Text = I_m4.ToString
                .T_H.Text = h_m.ToString
                .T_LONGI.Text = Long_m.ToString
                .t_alfa.Text = Alfa.ToString
                .t_eo_0.Text = e1_m.ToString
                .t_eo_1.Text = e2_m.ToString
                .ShowDialog()
                Me.FactorArmadoBeta = .FactorArmadoBeta
                Me.Traslacional = .Traslacional
                Me.Epsilon = .Epsilon
            End With
        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Must run before either calculation method, since slenderness and the depth-based minimum
    ''' depend on these values. e1 and e2 may come in any order because DimeExcEquivalente sorts
    ''' them.
    ''' </summary>
    Function AsignaVariables(Area_m2 As Double, Inercia_m4 As Double, Canto_m As Double, Longitud_m As Double, FactorAlfa As Double, Excentr1_m As Double, Excentr2_m As Double, Ec_T_m2_ As Double, fcd_T_m2_ As Double) As Boolean
        Try
            Me.A_m2 = Area_m2
            Me.I_m4 = Inercia_m4
            Me.h_m = Canto_m
            Me.Long_m = Longitud_m
            Me.Alfa = FactorAlfa
            Me.e1_m = Excentr1_m
            Me.e2_m = Excentr2_m
            Me.Ec_T_m2 = Ec_T_m2_
            Me.fcd_T_m2 = fcd_T_m2_
            Return True
        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns the larger of depth over the first argument and the fixed minimum, or just the
    ''' minimum when the divisor is zero. With h_m 0.3, arguments 20 and 0.02 give Max(0.015, 0.02)
    ''' = 0.02 m.
    ''' </summary>
    Function DimeExcMinima_m(Parte_Canto_20 As Double, ExcMin_Punto_02 As Double) As Double
        Try
            If Parte_Canto_20 = 0 Then
                Return ExcMin_Punto_02
            End If
            Return Math.Max(Me.h_m / Parte_Canto_20, ExcMin_Punto_02)
        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' R_Ok becomes True only when slenderness was computed and the 999 limit was not hit. The
    ''' other ByRef outputs return the slenderness figures.
    ''' </summary>
    Function DimeExcTotalMetGeneral(Nd_T As Double, Nsg_T As Double, FiFluencia As Double,
                                 Optional ByRef R_Ok As Boolean = Nothing,
                                 Optional ByRef R_RGiro As Double = Nothing, Optional ByRef R_LPandeo As Double = Nothing,
                                 Optional ByRef R_EGeom As Double = Nothing, Optional ByRef R_EMeca As Double = Nothing,
                                 Optional ByRef NoLimitarEsbelted As Boolean = Nothing) As Double

        Try
            Dim AplicarMGEsbeltas As Boolean
            Dim ExcTot As Double

            ' A missing ey, Ec or fcd only shows a message. Execution continues with
            ' AplicarMGEsbeltas False, so the result falls back to the adjusted e2_m.
            If Me.ey = 0 Or Me.Ec_T_m2 = 0 Or Me.fcd_T_m2 = 0 Then
                MsgBox("Material incorrecto" & vbCrLf & "ey=" & ey & vbCrLf & "Ec=" & Ec_T_m2 & "T/m2" & vbCrLf & "fcd=" & fcd_T_m2 & "T/m2")
            Else
                If CalcEsbeltedMecanica(R_RGiro, R_LPandeo, R_EGeom, R_EMeca) Then
                    ' Mechanical slenderness up to 35 needs no second-order term and up to 200
                    ' uses the general method. Above 200 it returns the 999 marker unless
                    ' NoLimitarEsbelted lifts the limit.
                    Select Case R_EMeca
                        Case Is <= 35
                        Case Is <= 200
                            AplicarMGEsbeltas = True
                        Case Else
                            If NoLimitarEsbelted Then
                                AplicarMGEsbeltas = True
                            Else
                                Return 999
                            End If
                    End Select
                    R_Ok = True
                End If
            End If

            ' Runs even when slenderness failed, so e1_m and e2_m are still clamped and reordered.
            Dim ExcAdicMinima_m = DimeExcEquivalente()
            If AplicarMGEsbeltas Then
                ' dd is the depth less 0.1 m, and BaseLogaritm is the axial force relative to A_m2
                ' * fcd_T_m2.
                Dim dd = h_m - 0.1
                Dim Beta = 4 * FactorArmadoBeta * (ExcAdicMinima_m * dd + 0.1 * R_LPandeo ^ 2 * ey) / dd ^ 2
                Dim BaseLogaritm = Nd_T / (A_m2 * fcd_T_m2)
                ' Rg1 equals 2*ey/dd when the axial ratio is exactly 0.3, where the absolute term
                ' vanishes, and is smaller for any other ratio.
                Dim Rg1 = (2 * ey / dd) * (1 + Beta * BaseLogaritm) / (1 + Beta * BaseLogaritm + 2 * Math.Abs(BaseLogaritm - 0.3))

                Dim Rg2 = 1 + 0.2 * (FactorArmadoBeta * 0.000001) / (ey * R_RGiro * Rg1)
                ' Rg3 adds a curvature proportional to FiFluencia that grows sharply as
                ' 1.4*NsgFluenc approaches 1.
                Dim NsgFluenc As Double = (Nsg_T * R_LPandeo ^ 2) / 10 / Ec_T_m2 / I_m4
                Dim Rg3 = 8 * FiFluencia * NsgFluenc * ExcAdicMinima_m / (1 - 1.4 * NsgFluenc) ^ 2 / R_LPandeo ^ 2
                ' This local Epsilon is the total curvature Rg1 + Rg3 and shadows the Epsilon
                ' property, which stays unchanged. The result adds 0.1*L0^2 times that curvature
                ' to the first-order value and scales the sum by Rg2.
                Dim Epsilon = Rg1 + Rg3
                ExcTot = Rg2 * (ExcAdicMinima_m + 0.1 * R_LPandeo ^ 2 * Epsilon)
            Else
            End If

            ' The result is never below the larger, adjusted end eccentricity.
            If Me.e2_m > ExcTot Then ExcTot = Me.e2_m
            Return ExcTot
        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Function

#Region "Funciones Privadas"

    'Var Resultado
    Private Function DimeExcEquivalente() As Double
        Try
            Dim minExc_m As Double

            ' The minimum is Max(h/20, 0.02) when enabled and zero otherwise. Both ends are raised
            ' to it, and the writes persist on the object.
            If Me.AplicarExcMinima Then
                minExc_m = DimeExcMinima_m(20, 0.02)
            Else
                minExc_m = 0
            End If

            Me.e1_m = Math.Max(Me.e1_m, minExc_m)
            Me.e2_m = Math.Max(Me.e2_m, minExc_m)

            ' _e1_m keeps the pre-swap value so both Min and Max see the original pair, leaving
            ' e1_m as the smaller.
            Dim _e1_m = Me.e1_m
            Me.e1_m = Math.Min(Me.e1_m, Me.e2_m)
            Me.e2_m = Math.Max(_e1_m, Me.e2_m)

            If Me.e1_m = Me.e2_m Then
                Return Me.e1_m
            Else
                ' Sway members use the larger end. Non-sway members use Max(0.6*e2 + 0.4*e1,
                ' 0.4*e2). For example, h 0.3, e1 0.01 and e2 0.05 give e1 lifted to 0.02, then
                ' Max(0.038, 0.02) = 0.038 m.
                If Me.Traslacional Then
                    Return Me.e2_m
                Else
                    Return Math.Max(Me.e2_m * 0.6 + 0.4 * Me.e1_m, 0.4 * Me.e2_m)
                End If
            End If

        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Function

    Private Function CalcEsbeltedMecanica(Optional ByRef R_RGiro As Double = Nothing, Optional ByRef R_LPandeo As Double = Nothing,
                                      Optional ByRef R_EGeom As Double = Nothing, Optional ByRef R_EMeca As Double = Nothing) As Boolean

        Try
            ' Outputs are reset first so a caller sees zero for any value not reached before an
            ' early exit, and each early exit returns False.
            R_RGiro = Nothing
            R_LPandeo = Nothing
            R_EGeom = Nothing
            R_EMeca = Nothing

            If Me.A_m2 = 0 Then
                MsgBox("Area de la sección no definida")
                Exit Function
            End If
            R_RGiro = Math.Sqrt(Me.I_m4 / Me.A_m2)           '1 Radio de giro
            R_LPandeo = Me.Long_m * Me.Alfa                 '2 Longitud de pandeo

            If Me.h_m <= 0 Then
                Exit Function
            End If
            R_EGeom = R_LPandeo / Me.h_m                    '3 Esbeltez geometrica

            If R_RGiro = 0 Then
                MsgBox("El radio de giro es nulo")
                Exit Function
            End If
            ' For a 0.3 x 0.3 m square, I 0.000675 and A 0.09 give a radius of 0.0866 m. With
            ' Long_m 4 and Alfa 1, L0 is 4 and mechanical slenderness is about 46.2.
            R_EMeca = R_LPandeo / R_RGiro             '4 Esbeltez mecánica
            Return True
        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Function

    Function DimeExcAdicionalMetAproximado(Optional ByRef R_Ok As Boolean = Nothing,
                                             Optional ByRef R_RGiro As Double = Nothing, Optional ByRef R_LPandeo As Double = Nothing,
                                      Optional ByRef R_EGeom As Double = Nothing, Optional ByRef R_EMeca As Double = Nothing,
                                      Optional ByRef R_ExcCalc As Double = Nothing, Optional ByRef R_ExcTotal As Double = Nothing,
                                      Optional ByRef NoLimitarEsbelted As Boolean = Nothing) As Double

        'RESULTADO double
        Try
            Dim AplicarPandeo As Boolean
            Dim ExcAdic As Double

            If ey = 0 Then
                MsgBox("ey del material sin definir")
            Else
                If CalcEsbeltedMecanica(R_RGiro, R_LPandeo, R_EGeom, R_EMeca) Then
                    ' Up to 35 adds nothing and up to 100 uses the approximate formula. Above 100
                    ' it sets 9999 unless NoLimitarEsbelted is set, and that 9999 still enters
                    ' R_ExcTotal.
                    Select Case R_EMeca
                        Case Is <= 35
                            ExcAdic = 0
                        Case Is <= 100
                            AplicarPandeo = True
                        Case Else
                            If NoLimitarEsbelted Then
                                AplicarPandeo = True
                            Else
                                ExcAdic = 9999
                            End If
                    End Select
                    R_Ok = True
                End If
            End If

            R_ExcCalc = DimeExcEquivalente()
            If AplicarPandeo Then
                ' With the constructor defaults, h 0.3, equivalent eccentricity 0.02, L0 4 and
                ' radius 0.0866, this gives 1.18 * 0.0056739 * 0.7/0.5 * 184.8/50, about 0.0346 m
                ' added.
                ExcAdic = (1 + 0.12 * FactorArmadoBeta) * (ey + Me.Epsilon) * (Me.h_m + 20 * R_ExcCalc) / (Me.h_m + 10 * R_ExcCalc) * R_LPandeo ^ 2 / R_RGiro / 50
            End If

            ' R_ExcTotal includes the first-order equivalent eccentricity, while the return value
            ' is only the added part.
            R_ExcTotal = ExcAdic + R_ExcCalc
            Return ExcAdic
        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Function

#End Region

#Region "Constructor"

    Sub New()
        Try
            ' These defaults make ey nonzero from the start, so the approximate method runs
            ' without extra setup. The general method still needs Ec_T_m2 and fcd_T_m2 from
            ' AsignaVariables.
            Me.FactorArmadoBeta = 1.5
            Me.Epsilon = 0.0035 '3.5/1000
            Me.Traslacional = True
            Me.ey = 0.0021739 'fy/Es_T_m2
            Me.AplicarExcMinima = True

        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Sub

#End Region

End Class
