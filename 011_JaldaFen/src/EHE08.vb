' Extends the library's EHE08 class with minimum-reinforcement rules: spacing limits, minimum
' geometric ratios per element type and steel grade, and the minimum steel areas derived from
' them. AsTraccion_cm2 and AsCompresion_cm2 each look up a ratio and scale the area by it,
' returning zero when no ratio applies. Two methods open the minimum-reinforcement form modally,
' hand it the section and material, and pass back the element type the user picked.
Imports MITEVEX
Imports BelreMex
Imports BelreMex.EHE08

Public Class EHE08
    Inherits BelreMex.EHE08
    ''' <summary>
    ''' Métodos de la EHE08 para armadura mínima
    ''' </summary>
    Public Class ArmaduraMinima

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Spacing starts at 30 cm and is capped at three times the thickness in cm, so 0.08 m
        ''' gives 8 cm and a limit of 24 cm. After an error the function returns 0.
        ''' </summary>
        Public Shared Function SeparacionArmaduraLongitudinal_cm(EspesorPieza_m As Double) As Double
            Try
                Dim Limite_cm = 30.0
                Dim Esp_cm = EspesorPieza_m * 100
                If Limite_cm > 3 * Esp_cm Then Limite_cm = 3 * Esp_cm
                Return Limite_cm
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' The limit is 15 bar diameters, with the millimetre diameter divided by 10 to get cm, so
        ''' 12 mm gives 18 cm. It is then capped at 30 cm and at the width and depth in cm, each
        ''' only when positive, so a zero dimension leaves the limit alone.
        ''' </summary>
        Public Shared Function SeparacionCercos_cm(DiametroMinimo_MM As Double, Ancho_m As Double, Canto_m As Double) As Double
            Try
                Dim SeparacionMaxima = 15 * DiametroMinimo_MM / 10
                If SeparacionMaxima > 30 Then SeparacionMaxima = 30
                Dim Ancho_cm = Ancho_m * 100
                If SeparacionMaxima > Ancho_cm And Ancho_cm > 0 Then SeparacionMaxima = Ancho_cm
                Dim Canto_cm = Canto_m * 100
                If SeparacionMaxima > Canto_cm And Canto_cm > 0 Then SeparacionMaxima = Canto_cm
                Return SeparacionMaxima
            Catch ex As System.Exception
                Util.MostrarError(ex, "")
                Return 0
            End Try
        End Function
        ''' <summary>
        ''' Area in m² times the ratio times 10 gives cm², which fits a ratio in parts per thousand:
        ''' 0.09 m² for Soportes with fyk 500 gives 0.09*2.8*10 = 2.52 cm². A zero ratio, from an
        ''' unlisted element type or an error, exits early and returns 0.
        ''' </summary>
        Public Shared Function AsTraccion_cm2(Elemento As BelreMex.EHE08.TipoElemento, Area_m2 As Double, Optional fyk_Nmm2 As Double = 500) As Double
            Try
                Dim Cuantia = CuantiaMinimaGeometricaTraccion(Elemento, fyk_Nmm2)
                If Cuantia = 0.0 Then Exit Function
                Return Area_m2 * Cuantia * 10
            Catch ex As System.Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Uses the same scaling as AsTraccion_cm2 but with the compression ratios, so both
        ''' centring-beam types give 0.
        ''' </summary>
        Public Shared Function AsCompresion_cm2(Elemento As BelreMex.EHE08.TipoElemento, Area_m2 As Double, Optional fyk_Nmm2 As Double = 500) As Double
            Try
                Dim Cuantia = CuantiaMinimaGeometricaCompresion(Elemento, fyk_Nmm2)
                If Cuantia = 0.0 Then Exit Function
                Return Area_m2 * Cuantia * 10
            Catch ex As System.Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Most element types have one ratio for fyk at or above 500 N/mm² and a higher one below
        ''' it, while Forjados_y_Losas ignores fyk. Any type not matched by the Select falls out
        ''' with the default 0.
        ''' </summary>
        Public Shared Function CuantiaMinimaGeometricaTraccion(Elemento As BelreMex.EHE08.TipoElemento, Optional fyk_Nmm2 As Double = 500) As Double
            Try
                Select Case Elemento
                    Case BelreMex.EHE08.TipoElemento.Forjados_y_Losas
                        Return 2.0
                    Case BelreMex.EHE08.TipoElemento.Muros
                        If fyk_Nmm2 >= 500 Then
                            Return 0.9
                        Else
                            Return 1.0
                        End If
                    Case BelreMex.EHE08.TipoElemento.Jacenas_y_vigas_centradoras_de_grupos_de_pilas
                        If fyk_Nmm2 >= 500 Then
                            Return 0.45
                        Else
                            Return 0.5
                        End If
                    Case BelreMex.EHE08.TipoElemento.Vigas_centradoras_de_grupos_de_pilotes
                        If fyk_Nmm2 >= 500 Then
                            Return 3.0
                        Else
                            Return 4.0
                        End If
                    Case BelreMex.EHE08.TipoElemento.Soportes
                        If fyk_Nmm2 >= 500 Then
                            Return 2.8
                        Else
                            Return 3.3
                        End If
                    Case BelreMex.EHE08.TipoElemento.Pilotes
                        If fyk_Nmm2 >= 500 Then
                            Return 1.6
                        Else
                            Return 2.0
                        End If
                    Case BelreMex.EHE08.TipoElemento.Elementos_comprimidos
                        If fyk_Nmm2 >= 500 Then
                            Return 0.9
                        Else
                            Return 1.2
                        End If
                End Select
            Catch ex As System.Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Compression ratios differ from the tension ones for supports and compressed elements.
        ''' Both centring-beam types return 0, so AsCompresion_cm2 exits early for them.
        ''' </summary>
        Public Shared Function CuantiaMinimaGeometricaCompresion(Elemento As BelreMex.EHE08.TipoElemento, Optional fyk_Nmm2 As Double = 500) As Double
            Try
                Select Case Elemento
                    Case BelreMex.EHE08.TipoElemento.Forjados_y_Losas
                        Return 2.0
                    Case BelreMex.EHE08.TipoElemento.Muros
                        If fyk_Nmm2 >= 500 Then
                            Return 0.9
                        Else
                            Return 1.0
                        End If
                    Case BelreMex.EHE08.TipoElemento.Jacenas_y_vigas_centradoras_de_grupos_de_pilas
                        Return 0.0
                    Case BelreMex.EHE08.TipoElemento.Vigas_centradoras_de_grupos_de_pilotes
                        Return 0.0
                    Case BelreMex.EHE08.TipoElemento.Soportes
                        If fyk_Nmm2 >= 500 Then
                            Return 0.84
                        Else
                            Return 0.9899999999999999
                        End If
                    Case BelreMex.EHE08.TipoElemento.Pilotes
                        If fyk_Nmm2 >= 500 Then
                            Return 1.6
                        Else
                            Return 2.0
                        End If
                    Case BelreMex.EHE08.TipoElemento.Elementos_comprimidos
                        If fyk_Nmm2 >= 500 Then
                            Return 0.27
                        Else
                            Return 0.36
                        End If
                End Select
            Catch ex As System.Exception
                Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Shows the form modally with the section and material, opening the tension, bending or
        ''' compression tab for the codes T, F or C; any other code keeps the form's default tab.
        ''' Only OK writes the chosen element type back through the ByRef parameter and returns
        ''' True. Cancel or an error returns False, and Using disposes the form either way.
        ''' </summary>
        Public Shared Function MostrarPantalla(ByRef Seccion As ClSeccion, Tipo_TFC As String, Optional EHE_Mat As CMaterial = Nothing, Optional ByRef TipoElementoSeleccionado As BelreMex.EHE08.TipoElemento = Nothing) As Boolean
            Try
                Using F As New FArmaduraMinima
                F.z_Seccion = Seccion
                F.EHE_Mat = EHE_Mat

                Select Case Tipo_TFC
                    Case "T"
                        F.TabC.SelectedTab = F.TabTraccion
                    Case "F"
                        F.TabC.SelectedTab = F.TabFlexion
                    Case "C"
                        F.TabC.SelectedTab = F.TabCompresion
                End Select
                If F.ShowDialog = DialogResult.OK Then
                    TipoElementoSeleccionado = F.z_TipoElemento
                    Return True
                End If
                End Using
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        End Function
        ''' <summary>
        ''' Seeds the form with the incoming element type and with the tension area as text
        ''' formatted by the current culture. On OK it returns the user's choice in the same ByRef
        ''' parameter; otherwise the parameter keeps its value and the result is False.
        ''' </summary>
        Public Shared Function MostrarPantallaFlexion(ByRef Seccion As ClSeccion, As1_cm2 As Double, EHE_Mat As CMaterial, Optional ByRef RespTipoElemento As BelreMex.EHE08.TipoElemento = Nothing) As Boolean
            Try
                Using F As New FArmaduraMinima
                F.EHE_Mat = EHE_Mat
                F.z_TipoElemento = RespTipoElemento
                F.t_as1.Text = As1_cm2.ToString
                F.z_Seccion = Seccion
                If F.ShowDialog = DialogResult.OK Then
                    RespTipoElemento = F.z_TipoElemento
                    Return True
                End If
                End Using
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        End Function

    End Class
End Class
