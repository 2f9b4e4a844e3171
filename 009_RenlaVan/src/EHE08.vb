' Shared routines and containers for reinforced-concrete design: section factors and reinforcement
' ratios, conversions between bar area and bar count, a spacing picker, lap and anchorage factors,
' the reinforcement at a simple support, a keyed collection of Zapata objects, the shear check in
' ELU.Cortante and the stored state of ELU.Flexion. Cortante.Calcular is the main path. It turns
' the angles into cotangents, takes χ from Chi and ρ1 from Cuantia_Ro, and gets K and σ'cd from
' Calcula_K. It then derives the stirrup area and spacing through Calculo.Armadura and hands every
' result back through ByRef parameters. Most routines catch exceptions, report them through
' MostrarError or MsgBox and then return 0, False or Nothing. In Flexion, assigning Material
' recomputes covers and spacings from the concrete, using the bar diameter held at that moment.
Imports System.Windows.Forms
Imports SW.Funciones.Ficheros
Imports SW.Util
Imports BelreMex.EHE08

Partial Public Class EHE08

#Region "Seccion"
    ''' <summary>
    ''' Returns 1 + √(200/d), with the depth converted from metres to millimetres and optionally
    ''' capped at ValorMaximo; a ValorMaximo of 0 means no cap. For example, d_m = 0.5 gives 1 +
    ''' √0.4 ≈ 1.632, while d_m = 0.1 gives ≈ 2.414, which becomes 2 when the cap is 2, as
    ''' Cortante.Calcular passes.
    ''' </summary>
    Public Shared Function Chi(ByVal d_m As Double, Optional ByVal ValorMaximo As Double = 0) As Double
        Try
            ' A zero depth would make 200/d infinite, so Exit Function returns the Double default
            ' of 0 instead.
            If d_m = 0 Then Exit Function
            Dim d As Double = d_m * 1000
            Dim mvarChi As Double
            mvarChi = 1 + Math.Sqrt(200 / d)
            If ValorMaximo <> 0 Then
                mvarChi = Math.Min(mvarChi, ValorMaximo)
            End If
            Return mvarChi
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Works out the steel area of each layer from its bar count and diameter, sums the two layers
    ''' for each direction into a ratio, and returns the geometric mean of the X and Y ratios. A
    ''' zero Canto_m returns 0.
    ''' </summary>
    Public Shared Function CuantiaLosa(ByVal Canto_m As Double, ByVal SupX_Diam_mm As Double, ByVal SupX_NumBarras As Double, ByVal SupY_Diam_mm As Double, ByVal SupY_NumBarras As Double, ByVal InfX_Diam_mm As Double, ByVal InfX_NumBarras As Double, ByVal InfY_Diam_mm As Double, ByVal InfY_NumBarras As Double) As Double
        Try
            Dim d, AsTx, AsTy, AsCx, AsCy As Double
            CuantiaLosa = 0
            If Canto_m = 0 Then Exit Function
            d = Canto_m * 1000
            d = d * 1000
            ' Area in mm² of one layer: count × π × (Ø/2)². For example, 5 bars of 12 mm give 5 ×
            ' π × 36 ≈ 565.5 mm².
            AsTx = SupX_NumBarras * Math.PI * ((SupX_Diam_mm / 2) ^ 2)
            AsTy = SupY_NumBarras * Math.PI * ((SupY_Diam_mm / 2) ^ 2)
            AsCx = InfX_NumBarras * Math.PI * ((InfX_Diam_mm / 2) ^ 2)
            AsCy = InfY_NumBarras * Math.PI * ((InfY_Diam_mm / 2) ^ 2)
            Dim RoX As Double = (AsTx + AsCx) / d
            Dim RoY As Double = (AsTy + AsCy) / d
            ' Because the result is √(ρx·ρy), a direction with no bars at all makes the whole
            ' result 0.
            Return Math.Sqrt(RoX * RoY)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Ratio of steel area to gross area, with the area converted from m² to cm² so that both are
    ''' in cm². For example, 6 cm² over 0.15 m² (1500 cm²) gives 0.004. A nonzero ValorMaximo caps
    ''' the result, and Calcular passes 0.02. A zero area returns 0.
    ''' </summary>
    Public Shared Function Cuantia_Ro(ByVal As_cm2 As Double, ByVal Area_m2 As Double, Optional ByVal ValorMaximo As Double = 0) As Double
        Try
            If Area_m2 = 0 Then Exit Function
            Dim Area_cm2 As Double = Area_m2 * 10000
            Dim mvarRo As Double
            mvarRo = As_cm2 / Area_cm2
            If ValorMaximo <> 0 Then
                mvarRo = Math.Min(mvarRo, ValorMaximo)
            End If
            Return mvarRo
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

#End Region
#Region "Helpers varios"
    ''' <summary>
    ''' Picks, from a semicolon-separated list of allowed spacings, the largest one that does not
    ''' exceed SeparacionCalculo, and returns it as the list text. For example, 17.3 with "10;15;20"
    ''' returns "15". With "20;25", or with an empty list, no entry fits, and the computed value is
    ''' returned formatted with up to two decimals ("17.3"). Any exception also falls back to that
    ''' formatted value.
    ''' </summary>
    Public Shared Function SeparacionArmadura(ByVal SeparacionCalculo As Double, ByVal PasosSeparadosPorPuntoYComa As String) As String
        Try
            PasosSeparadosPorPuntoYComa = Trim(PasosSeparadosPorPuntoYComa)
            If PasosSeparadosPorPuntoYComa = "" Then
                Return Format(SeparacionCalculo, "0.##")
            End If
            Dim mvarPasos As String()
            mvarPasos = PasosSeparadosPorPuntoYComa.Split(CChar(";"))
            Dim mvarsepParam As String = ""
            For Each sPaso As String In mvarPasos
                ' When the decimal separator in gl_SepDec is not a dot, an entry such as "12.5" is
                ' rewritten as "12,5" so that IsNumeric and CDbl read it under the current
                ' culture. Entries that already contain the separator are left alone.
                If ModGlobal.gl_SepDec <> "." Then
                    If InStr(sPaso, ".") <> 0 And InStr(sPaso, gl_SepDec) = 0 Then
                        sPaso = sPaso.Replace(".", gl_SepDec)
                    End If
                End If
                ' Entries that are not numeric are skipped without any message.
                If IsNumeric(sPaso) Then
                    If CDbl(sPaso) <= SeparacionCalculo Then
                        If mvarsepParam = "" Then
                            mvarsepParam = sPaso
                        Else
                            If CDbl(sPaso) > mvarsepParam Then
                                mvarsepParam = sPaso
                            End If
                        End If
                    End If
                End If
            Next
            If mvarsepParam <> "" Then
                Return mvarsepParam
            Else
                Return Format(SeparacionCalculo, "0.##")
            End If
        Catch ex As Exception
            '“... la separación máxima de cercos se adoptará igual al paso existente menor...”
            Return Format(SeparacionCalculo, "0.##")
        End Try
    End Function
    ''' <summary>
    ''' Area in cm² of NumeroRedondos round bars: the diameter is divided by 10 and put into π·Ø²/4.
    ''' For example, 16 mm gives 1.6² × π/4 ≈ 2.011 cm² per bar, so 4 bars give ≈ 8.04 cm².
    ''' </summary>
    Public Shared Function As_cm2(ByVal D_mm2 As Double, ByVal NumeroRedondos As Integer) As Double
        Try
            Return Math.PI * (D_mm2 / 10) ^ 2 / 4 * NumeroRedondos
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Inverse of As_cm2: the number of bars of diameter D_mm needed to reach As_cm2, rounded up.
    ''' RespNumeroRedondos receives the unrounded count. A zero area or zero diameter returns 0. A
    ''' count above 99999 also returns 0 but still reports the raw count, which keeps CInt away from
    ''' very large values.
    ''' </summary>
    Public Shared Function NumeroRedondos(ByVal As_cm2 As Double, ByVal D_mm As Double, Optional ByRef RespNumeroRedondos As Double = 0) As Integer
        Try
            RespNumeroRedondos = 0
            If As_cm2 = 0 Then
                NumeroRedondos = 0
                Exit Function
            End If
            If D_mm = 0 Then Exit Function
            Dim nCalc As Double = As_cm2 / ((D_mm / 10) ^ 2 * Math.PI / 4)
            RespNumeroRedondos = nCalc
            If nCalc > 99999 Then Exit Function
            ' CInt rounds to the nearest integer. When it has already rounded up (3.98 → 4, for 8
            ' cm² of 16 mm bars), that value is returned. When it has rounded down (4.48 → 4, for
            ' 9 cm²), 1 is added to give 5. Whole counts come back unchanged.
            If nCalc <= CInt(nCalc) Then
                Return CInt(nCalc)
            Else
                Return CInt(nCalc) + 1
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region

#Region "Anclajes"
    ''' <summary>
    ''' Table lookups for lap factors and for the basic straight anchorage length.
    ''' </summary>
    Public Class Anclajes
        ''' <summary>
        ''' Lap factor from the share of bars lapped in tension and from Caso_1_2. Bars in
        ''' compression get 1. Percentages are matched in order, so 22 % falls in the "&lt;= 25"
        ''' band, and case 1 there gives 1.4. A Caso_1_2 other than 1 or 2 matches no branch and
        ''' returns the default of 0.
        ''' </summary>
        Public Shared Function AlfaSolape(ByRef Caso_1_2 As Integer, ByRef PorcentajeBarrasSolapadasTraccion As Double, ByRef Compresion As Boolean) As Double
            If Compresion Then
                Return 1
            Else
                Select Case PorcentajeBarrasSolapadasTraccion
                    Case Is <= 20
                        Select Case Caso_1_2
                            Case 1 : AlfaSolape = 1.2
                            Case 2 : AlfaSolape = 1
                        End Select
                    Case Is <= 25
                        Select Case Caso_1_2
                            Case 1 : AlfaSolape = 1.4
                            Case 2 : AlfaSolape = 1.1
                        End Select
                    Case Is <= 33
                        Select Case Caso_1_2
                            Case 1 : AlfaSolape = 1.6
                            Case 2 : AlfaSolape = 1.2
                        End Select
                    Case Is <= 50
                        Select Case Caso_1_2
                            Case 1 : AlfaSolape = 1.8
                            Case 2 : AlfaSolape = 1.3
                        End Select
                    Case Is > 50
                        Select Case Caso_1_2
                            Case 1 : AlfaSolape = 2
                            Case 2 : AlfaSolape = 1.4
                        End Select
                End Select
            End If
        End Function
        ''' <summary>
        ''' Basic anchorage length: m is taken from a table by fck and fyk, then the result is
        ''' max(m·Ø², fyk/20·Ø, 15) for Posi 1 and max(1.4·m·Ø², fyk/14·Ø, 15) for Posi 2, with Ø in
        ''' centimetres. For example, fck 25, fyk 500 and Ø 16 mm give m = 15, so max(38.4, 40, 15)
        ''' = 40 for Posi 1 and max(53.76, 57.14, 15) ≈ 57.14 for Posi 2. Any other Posi leaves all
        ''' three terms at 0 and returns 0.
        ''' </summary>
        Public Shared Function LongitudAnclajeRecto(ByRef Diametro_mm As Double, ByVal EHE_Mat As BelreMex.CMaterial, ByRef Posi As Integer) As Double
            Dim m As Double
            Dim Diametro_cm As Double
            Dim LbI, LbII, LbMin As Double
            If EHE_Mat Is Nothing Then
                Return 0
            Else
                ' Concrete above 45 N/mm² falls into Case Else and uses the same m values as the
                ' 45 band.
                Select Case EHE_Mat.Hormigon.fck_Nmm2
                    Case Is <= 25
                        ' The passive steel is cast with CType to EHE08.Acero. Any other type
                        ' raises InvalidCastException, and this function has no handler for it.
                        Select Case CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2
                            Case Is <= 400 : m = 12
                            Case Else : m = 15
                        End Select
                    Case Is <= 30
                        Select Case CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2
                            Case Is <= 400 : m = 10
                            Case Else : m = 13
                        End Select
                    Case Is <= 35
                        Select Case CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2
                            Case Is <= 400 : m = 9
                            Case Else : m = 12
                        End Select
                    Case Is <= 40
                        Select Case CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2
                            Case Is <= 400 : m = 8
                            Case Else : m = 11
                        End Select
                    Case Is <= 45
                        Select Case CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2
                            Case Is <= 400 : m = 7
                            Case Else : m = 10
                        End Select
                    Case Else
                        Select Case CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2
                            Case Is <= 400 : m = 7
                            Case Else : m = 10
                        End Select
                End Select
                Diametro_cm = Diametro_mm / 10
                Select Case Posi
                    Case 1
                        LbI = m * Diametro_cm ^ 2
                        LbII = CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2 / 20 * Diametro_cm
                        LbMin = 15
                    Case 2
                        LbI = 1.4 * m * Diametro_cm ^ 2
                        LbII = CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2 / 14 * Diametro_cm
                        LbMin = 15
                End Select
                Return Math.Max(LbI, Math.Max(LbII, LbMin))
            End If
        End Function
    End Class
#End Region

#Region "Apoyo simple"
    Public Class ApoyoSimple
        '166
        Shared Function As_necesaria_cm2(ByVal Vd_kN As Double, ByVal Vs_kN As Double, ByVal Teta_rad As Double, ByVal Alfa_rad As Double, ByVal fy_Nmm2 As Double, Optional ByRef RespIncT_kN As Double = 0) As Double
            ' Tension increment at a simple support: (Vd − Vs/2)·cotθ, less (Vs/2)·cotα when α has
            ' a cotangent. Vs is first capped at Vd, so the stirrup share can never exceed the
            ' design shear. Both angles are in radians.
            If Vs_kN > Vd_kN Then Vs_kN = Vd_kN
            RespIncT_kN = (Vd_kN - (Vs_kN / 2)) * (1 / Math.Tan(Teta_rad))
            ' At α = 0 the tangent is zero and the cotangent would be infinite, so that term is
            ' left out.
            If Math.Tan(Alfa_rad) <> 0 Then
                RespIncT_kN = RespIncT_kN - ((Vs_kN / 2) * (1 / Math.Tan(Alfa_rad)))
            End If
            ' kN divided by N/mm² times 10 gives cm². For example, Vd = 100, Vs = 40, θ = 45° and
            ' fy = 400 give max(2.0, 1.25) = 2.0 cm².
            Return Math.Max(RespIncT_kN / fy_Nmm2 * 10, (Vd_kN / 2 / fy_Nmm2 * 10)) 'el segundo valor es la AsMinima (Armadura de piel)
        End Function
    End Class
#End Region
#Region "Zapatas"
    ''' <summary>
    ''' Wraps a Microsoft.VisualBasic.Collection of Zapata objects. Positions are 1-based and keys
    ''' are optional and case-insensitive. A duplicate key or a bad index raises inside the
    ''' collection, and it reaches the caller only as a MostrarError message plus Nothing or False.
    ''' </summary>
    Public Class ColZapatas
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Created in the constructor; every member goes through it.
        ''' </summary>
        Private mCol As Collection
        ''' <summary>
        ''' Añadir a la coleccion
        ''' </summary>
        ''' <param name="Nombre"></param>
        ''' <param name="sKey"></param>
        ''' <returns></returns>
        Public Function Add(ByVal Nombre As String, Optional ByRef sKey As String = "") As Zapata
            ' Builds a new Zapata carrying the given Nombre, stores it with or without a key, and
            ' returns that same instance. On failure, such as a duplicate key, it returns Nothing
            ' and nothing is added.
            Try
                Dim objNewMember As Zapata
                ' create a new object
                objNewMember = New Zapata
                objNewMember.Nombre = Nombre
                ' set the properties passed into the method
                If Len(sKey) = 0 Then
                    mCol.Add(objNewMember)
                Else
                    mCol.Add(objNewMember, sKey)
                End If
                ' return the object created
                Add = objNewMember
                ' Clearing the local variable does not affect the reference already placed in the
                ' collection and in the return value.
                objNewMember = Nothing
            Catch ex As Exception
                MostrarError(ex)
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Stores an existing instance, so the caller keeps sharing it with the collection. Without
        ''' a key, the same object can be added more than once.
        ''' </summary>
        Public Function Add(ByVal Zapata As Zapata, Optional ByRef sKey As String = "") As Boolean
            Try
                ' set the properties passed into the method
                If Len(sKey) = 0 Then
                    mCol.Add(Zapata)
                Else
                    mCol.Add(Zapata, sKey)
                End If
                Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Lookup by 1-based position. Out of range shows the error and returns Nothing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Zapata
            Get
                Try
                    Item = mCol.Item(Index)
                Catch ex As Exception
                    MostrarError(ex)
                    Return Nothing
                End Try
            End Get
        End Property
        ''' <summary>
        ''' Lookup by key. A missing key shows the error and returns Nothing rather than throwing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Key As String) As Zapata
            Get
                Try
                    Item = mCol(Key)
                Catch ex As Exception
                    MostrarError(ex)
                    Return Nothing
                End Try
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Count = mCol.Count
            End Get
        End Property
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            GetEnumerator = mCol.GetEnumerator
        End Function
        ''' <summary>
        ''' Removal by position shifts later items down by one, so stored indices become stale after
        ''' a removal.
        ''' </summary>
        Public Sub Remove(ByRef Index As Integer)
            Try
                mCol.Remove(Index)
            Catch ex As Exception
                MostrarError(ex)
            End Try

        End Sub
        Public Sub Remove(ByRef Key As String)
            Try
                mCol.Remove(Key)
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Sub
        Public Sub New()
            MyBase.New()
            mCol = New Collection
        End Sub
    End Class
#End Region

#Region "ELU"
    Partial Public Class ELU

        Public Class Cortante

            ''' <summary>
            ''' Calculo de Cortante según Art 40
            ''' </summary>
            ''' <param name="Ancho_m"></param>
            ''' <param name="Canto_m"></param>
            ''' <param name="Vrd">casi seguro que positivo ??????</param>
            ''' <param name="Nd">compresion positiva</param>
            ''' <param name="EHE_Mat"></param>
            ''' <param name="Situacion"></param>
            ''' <param name="AsL">Area Armada de la parte traccionada</param>
            ''' <param name="ConArmadura"></param>
            ''' <param name="NoFisuradas">si es true permite calcular el armado de Compresion y Montaje en tracción</param>
            ''' <param name="RespChi"></param>
            ''' <param name="RespRo1"></param>
            ''' <param name="RespZ"></param>
            ''' <param name="RespK">1 para losas respecto a esfuerzos longitudinales en tracción</param>
            ''' <param name="RespSigmacd_Nmm2"></param>
            ''' <param name="RespVu1"></param>
            ''' <param name="RespBeta"></param>
            ''' <param name="RespVcu"></param>
            ''' <param name="RespVu2"></param>
            ''' <param name="DCerco_mm"></param>
            ''' <param name="NRamas"></param>
            ''' <param name="CalcArmadura"></param>
            ''' <param name="RespVsuNecesario"></param>
            ''' <param name="RespAalfa"></param>
            ''' <param name="RespScalc_cm"></param>
            ''' <param name="RespSMin"></param>
            ''' <param name="RespSFinal"></param>
            ''' <param name="RespAAlfaFinal"></param>
            ''' <param name="RespVsuFinal"></param>
            ''' <param name="LInfo"></param>
            ''' <param name="TipoElemento"></param>
            ''' <param name="Alfa"></param>
            ''' <param name="Teta"></param>
            ''' <param name="TetaE"></param>
            ''' <param name="EnTon"></param>
            ''' <returns></returns>
            Public Shared Function Calcular(ByVal Ancho_m As Double,
                                                     ByVal Canto_m As Double,
                                                     ByVal Vrd As Double,
                                                     ByVal Nd As Double,
                                                     ByVal EHE_Mat As BelreMex.CMaterial,
                                                     ByVal Situacion As BelreMex.EHE08.TiposSituacion,
                                                     ByVal AsL As Double,
                                                     ByVal ConArmadura As Boolean,
                                                     ByVal NoFisuradas As Boolean,
                                                     ByRef DCerco_mm As Double,
                                                    Optional ByVal NRamas As Integer = 2,
                                                     Optional ByVal DComprimido_Max_mm As Double = 0,
                                                     Optional ByVal DComprimido_Min_mm As Double = 0,
                                                     Optional ByVal TipoElemento As BelreMex.EHE08.TipoElemento = BelreMex.EHE08.TipoElemento.ArmaduraSuperiorExistente,
                                                      Optional ByVal Alfa As Double = 90,
                                                      Optional ByVal Teta As Double = 45,
                                                      Optional ByVal TetaE As Double = 45,
                                                      Optional ByVal EnTon As Boolean = False,
                                                      Optional ByRef LInfo As ToolStripStatusLabel = Nothing,
                                                      Optional ByRef RespChi As Double = 0,
                                                      Optional ByRef RespRo1 As Double = 0,
                                                      Optional ByRef RespZ As Double = 0,
                                                      Optional ByRef RespFyad As Double = 0,
                                                      Optional ByRef RespK As Double = 0,
                                                      Optional ByRef RespSigmacd_Nmm2 As Double = 0,
                                                      Optional ByRef RespVu1 As Double = 0,
                                                      Optional ByRef RespBeta As Double = 0,
                                                      Optional ByRef RespVcu As Double = 0,
                                                      Optional ByRef RespVu2 As Double = 0,
                                                      Optional ByRef ArmaduraNecesaria As Boolean = True,
                                                      Optional ByRef RespVsuNecesario As Double = 0,
                                                      Optional ByRef RespAalfa As Double = 0,
                                                      Optional ByRef RespScalc_cm As Double = 0,
                                                      Optional ByRef RespSMin As Double = 0,
                                                      Optional ByRef RespSFinal As Double = 0,
                                                      Optional ByRef RespAAlfaFinal As Double = 0,
                                                      Optional ByRef RespVsuFinal As Double = 0,
                                                      Optional ByRef IncT As Double = 0,
                                                      Optional ByRef IncAs As Double = 0,
                                                      Optional ByRef AAlfaMin As Double = 0) As Boolean


                ' Shear check. Vu1 is the strut capacity. With ConArmadura the concrete share is
                ' Vcu; without it the member's own capacity is Vu2. The stirrup demand Vsu then
                ' gives area Aα, calculated spacing and minimum spacing, and from them the final
                ' spacing, area and capacity, plus the longitudinal increment IncT and its area
                ' IncAs. It returns True on success and False for zero dimensions, a missing
                ' stirrup diameter or a caught exception.
                Try
                    'todas las magnitudes en mm2, mm, N
                    Dim fcd As Double
                    Dim fyd_Nmm2 As Double
                    AAlfaMin = 0
                    ' A label is created when none is passed, so the later writes to Text never
                    ' fail; messages only reach a caller that supplied its own label.
                    If LInfo Is Nothing Then LInfo = New ToolStripStatusLabel
                    LInfo.Text = ""

                    ' Multiplying a stress in N/mm² by 1000 gives kN/m², so products with areas in
                    ' m², such as Vu1 and Vcu, come out in kN.
                    fcd = EHE_Mat.Hormigon.f1cd(Situacion) * 1000
                    fyd_Nmm2 = CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(Situacion)
                    Dim mvarfyd_Nmm2 = CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(Situacion)

                    ' Stirrup calculations use the design steel strength capped at 400, so 434.8
                    ' becomes 400. IncAs at the end uses the uncapped value held in mvarfyd_Nmm2.
                    RespFyad = Math.Min(fyd_Nmm2, 400)

                    ' The stirrup diameter is raised to a quarter of the largest compressed bar,
                    ' so a 25 mm bar turns 6 mm into 6.25 mm. DCerco_mm is ByRef, so the caller
                    ' sees the new diameter, and LInfo explains the change.
                    If DComprimido_Max_mm > 0 Then
                        If DCerco_mm < DComprimido_Max_mm / 4 Then
                            LInfo.Text = "Diametro de cerco mínimo=" & DComprimido_Max_mm / 4 & "mm"
                            DCerco_mm = DComprimido_Max_mm / 4
                        End If
                    End If

                    ' Assumes stirrups are needed; only the branch without reinforcement can clear
                    ' this.
                    ArmaduraNecesaria = True
                    Dim Ancho_cm As Double = Ancho_m * 100
                    Dim Canto_cm As Double = Canto_m * 100
                    Dim Canto_mm As Double = Canto_m * 1000
                    Dim AreaBruta_m2 As Double = Ancho_m * Canto_m
                    Dim AreaBruta_cm2 As Double = Ancho_m * Canto_m * 10000
                    ' Checked before any division by width, depth or area.
                    If Ancho_m = 0 Or Canto_m = 0 Then
                        LInfo.Text = "Las dimensiones no son correctas"
                        Calcular = False
                        Exit Function
                    End If

                    ' Lever arm z = 0.9·depth, in metres. Chi is capped at 2.
                    RespZ = 0.9 * Canto_m
                    RespChi = Chi(Canto_m, 2)

                    ' When EnTon is set, both forces are scaled by the global gl_g before any use.
                    If EnTon Then
                        Vrd = Vrd * gl_g
                        Nd = Nd * gl_g
                    End If
                    Dim Seno_Alfa As Double

                    ' Sin α is taken while Alfa still holds radians. Alfa, Teta and TetaE are then
                    ' overwritten with their cotangents, and every later formula uses them as
                    ' cotangents: α = 90° gives sin 1 and cot ≈ 0, and θ = 45° gives cot 1.
                    Alfa = (Alfa * Math.PI) / 180
                    Seno_Alfa = Math.Sin(Alfa)
                    Teta = (Teta * Math.PI) / 180
                    TetaE = (TetaE * Math.PI) / 180
                    Alfa = 1 / Math.Tan(Alfa)
                    Teta = 1 / Math.Tan(Teta)
                    TetaE = 1 / Math.Tan(TetaE)

                    ' ρ1 is capped at 0.02. For example, 6 cm² on 0.3 × 0.5 m gives 6/1500 =
                    ' 0.004.
                    RespRo1 = Cuantia_Ro(AsL, AreaBruta_m2, 0.02)

                    Dim AsPrimaNecesaria As Double = 0
                    ' Only element types other than ArmaduraSuperiorExistente count AsL as
                    ' compressed steel when σ'cd is worked out. The default type counts 0.
                    Select Case TipoElemento
                        Case BelreMex.EHE08.TipoElemento.ArmaduraSuperiorExistente
                        Case Else
                            AsPrimaNecesaria = AsL
                    End Select


                    ' Calcula_K also writes σ'cd into RespSigmacd_Nmm2, which the Vcu and Vu2
                    ' formulas below use.
                    RespK = Cortante.Calcula_K(Nd, AsPrimaNecesaria, EHE_Mat, Situacion, AreaBruta_m2, RespSigmacd_Nmm2)
                    ' Vu1 = K·fcd·Ac·(cotθ + cotα)/(1 + cot²θ). With K = 1, θ = 45° and α = 90°
                    ' the fraction is 0.5, so f1cd = 10 on 0.15 m² gives 10000 × 0.15 × 0.5 = 750.
                    RespVu1 = RespK * fcd * AreaBruta_m2 * (Teta + Alfa) / (1 + Teta ^ 2)

                    Dim fck As Double = EHE_Mat.Hormigon.fck_Nmm2
                    ' fck is capped at 100 before it enters the cube-root term.
                    If fck > 100 Then fck = 100

                    If ConArmadura Then
                        ' β comes from the ratio of cotangents, and the second formula replaces it
                        ' when cotθe ≤ cotθ. With θ = θe = 45°, both formulas give 1.
                        RespBeta = (2 * Teta - 1) / (2 * TetaE - 1)
                        If TetaE <= Teta Then RespBeta = (Teta - 2) / (TetaE - 2)
                        ' The concrete contribution is clipped at zero so that a tensile axial
                        ' stress (σ'cd negative) cannot produce negative capacity.
                        RespVcu = ((0.15 / EHE_Mat.Hormigon.GammaC(Situacion) * 1000 * RespChi * (100 * fck * RespRo1) ^ (1 / 3)) + (0.15 * RespSigmacd_Nmm2 * 1000)) * AreaBruta_m2 * RespBeta
                        RespVcu = Math.Max(RespVcu, 0)
                        ' The stirrups carry whatever Vrd exceeds Vcu; Vsu is never below 0.
                        RespVsuNecesario = Vrd - RespVcu
                        RespVsuNecesario = Math.Max(RespVsuNecesario, 0)
                    End If

                    ' Without reinforcement, Vu2 comes either from the uncracked formula
                    ' (NoFisuradas) or from the cracked 0.18/γc formula.
                    If ConArmadura = False Then
                        'cortante sin armadura
                        If NoFisuradas Then
                            Dim mvarIc As Double = ((1 / 12) * Ancho_m * Canto_m ^ 3)
                            Dim mvarAreaH As Double = (0.125 * Ancho_m * Canto_m ^ 2)
                            Dim mvarFctd As Double = EHE_Mat.Hormigon.fctd(Situacion) * 1000
                            Dim mvarNe As Double = 1
                            ' Vu2 = I·b/S·√(fctd² + σ'cd·fctd), with I = b·h³/12 and S = b·h²/8,
                            ' so I·b/S = (2/3)·b·h. For example, 0.3 × 0.5 m gives 0.003125 × 0.3
                            ' / 0.009375 = 0.1.
                            RespVu2 = ((mvarIc * Ancho_m) / mvarAreaH) * (mvarFctd ^ 2 + mvarNe * RespSigmacd_Nmm2 * 1000 * mvarFctd) ^ 0.5
                        Else
                            RespVu2 = ((0.18 / EHE_Mat.Hormigon.GammaC(Situacion) * 1000 * RespChi * (100 * RespRo1 * fck) ^ (1 / 3)) + (0.15 * RespSigmacd_Nmm2 * 1000)) * AreaBruta_m2
                        End If
                        ' When Vu2 covers Vrd, members deeper than 0.8 m still keep
                        ' ArmaduraNecesaria = True and go through the minimum-spacing path, with a
                        ' negative Vsu. Shallower members need no stirrups.
                        If RespVu2 >= Vrd Then
                            If Canto_m > 0.8 Then
                                RespVsuNecesario = Vrd - RespVu2
                            Else
                                ArmaduraNecesaria = False
                                RespVsuNecesario = 0
                            End If
                        Else
                            RespVsuNecesario = Vrd - RespVu2
                        End If
                    End If

                    ' Aα = Vsu/z/(fyαd/10)/sinα/(cotα + cotθ) in cm²/m, because dividing N/mm² by
                    ' 10 gives kN/cm². For example, 100 kN, z = 0.45 m, fyαd = 400, α = 90° and θ
                    ' = 45° give 100/0.45/40 ≈ 5.56 cm²/m. That area is then turned into a spacing
                    ' for the given diameter and number of legs.
                    If RespVsuNecesario > 0 Then
                        RespAalfa = (RespVsuNecesario / RespZ / (RespFyad / 10)) / Seno_Alfa / (Alfa + Teta)
                        RespScalc_cm = Calculo.Armadura.SeparacionCercos_cm(DCerco_mm, RespAalfa, NRamas)
                    Else
                        If ConArmadura Then RespScalc_cm = 100 'para mostrar un valor por defecto en el caso de que se calcule con cortante sin armadura, para los que ya están calculados con armadura no hace falta
                    End If

                    If ArmaduraNecesaria Then
                        ' A stirrup diameter is needed to turn any area into a spacing, so a zero
                        ' diameter stops the calculation with False.
                        If DCerco_mm = 0 Then
                            LInfo.Text = "No se ha indicado el diámetro de los cercos"
                            Calcular = False
                            Exit Function
                        End If
                        Dim mvarPesoAcerop100d As Double = 0.3 '0;30
                        Dim mvarNumero_Pin_por_m2 As Double
                        ' The geometric spacing limit and its depth factor depend on how large Vrd
                        ' is against Vu1: up to Vu1/5 they are 15 and 0.75, up to 2/3 of Vu1 they
                        ' are 30 and 0.6, and above that 60 and 0.3.
                        If Vrd <= RespVu1 / 5 Then
                            mvarNumero_Pin_por_m2 = 15 'en varillas cada m2
                            mvarPesoAcerop100d = 0.75 'kg de acero por cada 100 kg.
                        ElseIf Vrd <= 2 / 3 * RespVu1 Then
                            mvarNumero_Pin_por_m2 = 30 'en varillas cada m2
                            mvarPesoAcerop100d = 0.6 'kg de acero por cada 100 kg.
                        ElseIf Vrd > 2 / 3 * RespVu1 Then
                            mvarNumero_Pin_por_m2 = 60 'en varillas cada m2
                            mvarPesoAcerop100d = 0.3 'kg de acero por cada 100 kg.
                        End If
                        Dim mvarSmin1 As Double = mvarPesoAcerop100d * Canto_cm * (1 + (1 / Alfa))
                        Dim mvarSmin2 As Double = 3 * Ancho_cm
                        ' The geometric limit is the smallest of the tabulated value,
                        ' factor·depth·(1 + 1/cotα) and three times the width, all in cm.
                        Dim mvarSMinx As Double = Math.Min(mvarNumero_Pin_por_m2, Math.Min(mvarSmin1, mvarSmin2))

                        ' The minimum stirrup area per metre is the larger of 0.02·fcd·b/fyαd·sinα
                        ' and fctm/7.5·b/fyαd·sinα; the factor 10000 turns m²/m into cm²/m. For
                        ' example, fcd 16.67, fctm 2.56, b = 0.3 m, fyαd = 400 and α = 90° give
                        ' 2.50 and 2.56, so the minimum is 2.56 cm²/m.
                        AAlfaMin = 0.02 * EHE_Mat.Hormigon.fcd_Nmm2(Situacion) * Ancho_m / RespFyad * Seno_Alfa * 10000
                        AAlfaMin = Math.Max(AAlfaMin, EHE_Mat.Hormigon.fctm / RespFyad * Ancho_m / 7.5 * Seno_Alfa * 10000)
                        Dim mvarSMin As Double = Calculo.Armadura.SeparacionCercos_cm(DCerco_mm, AAlfaMin, NRamas)

                        ' The minimum spacing is whichever is tighter: the geometric limit or the
                        ' spacing that supplies AAlfaMin.
                        RespSMin = Math.Min(mvarSMinx, mvarSMin)

                        If DComprimido_Min_mm <> 0 Then
                            RespSMin = Math.Min(RespSMin, 15 * DComprimido_Min_mm * 10)
                        End If
                        ' The final spacing is the tighter of the minimum and calculated spacings.
                        ' It is then turned back into an area per metre and into the stirrup
                        ' capacity, using the inverse of the formula used for Aα.
                        RespSFinal = Math.Min(RespSMin, RespScalc_cm)
                        RespAAlfaFinal = Calculo.Armadura.AreaCercos_cm2m(DCerco_mm, RespSFinal, NRamas)
                        RespVsuFinal = RespAAlfaFinal * RespZ * (RespFyad / 10) * Seno_Alfa * (Alfa + Teta)

                    Else
                        RespSMin = 0
                        RespSFinal = 0
                        RespVsuFinal = 0
                    End If

                    ' IncT = Vrd·cotθ − (Vsu/2)·(cotα + cotθ), floored at 0, and IncAs =
                    ' IncT/(fyd/10) in cm². For example, 200 kN, θ = 45°, α = 90° and Vsu = 150
                    ' give 200 − 75 = 125 kN, which with fyd 434.8 needs about 2.87 cm².
                    IncT = Vrd * Teta - ((RespVsuFinal / 2) * (Alfa + Teta))
                    IncT = Math.Max(IncT, 0)
                    IncAs = IncT / (mvarfyd_Nmm2 / 10)
                    Return True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End Function

            ''' <summary>
            ''' K factor from the mean axial stress σ'cd = (Nd·10 − A's·fytd)/(Ac·10000). With Nd in
            ''' kN, A's in cm² and fytd in N/mm², this is in N/mm², and compression is positive. An
            ''' Nd of 0 gives K = 1 and σ'cd = 0.
            ''' </summary>
            Public Shared Function Calcula_K(Nd_KN As Double, Asprima_cm2 As Double, EHE_Mat As BelreMex.CMaterial, Situacion As BelreMex.EHE08.TiposSituacion, Ac_m2 As Double, Optional ByRef SigmaPrimacd_Nmm2 As Double = 0) As Double
                Try
                    Dim mvarK As Double
                    If Nd_KN = 0 Then
                        mvarK = 1
                        SigmaPrimacd_Nmm2 = 0
                    Else
                        If Ac_m2 <> 0 Then SigmaPrimacd_Nmm2 = (Nd_KN * 10 - Asprima_cm2 * CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fytd_Nmm2(Situacion)) / (Ac_m2 * 10000)
                        Dim mvarfcd_Nmm2 As Double = EHE_Mat.Hormigon.fcd_Nmm2(Situacion)
                        ' Bands are matched in order. Tension gives 1. Up to 0.25·fcd K rises as 1
                        ' + σ/fcd, then holds at 1.25 up to 0.5·fcd, then falls linearly to 0 at
                        ' fcd; beyond fcd it is 0. For example, 300 kN on 0.15 m² gives σ = 2, and
                        ' with fcd 16.67 K = 1.12.
                        Select Case SigmaPrimacd_Nmm2
                            Case Is < 0 : mvarK = 1
                            Case Is <= (0.25 * mvarfcd_Nmm2) : mvarK = 1 + (SigmaPrimacd_Nmm2 / mvarfcd_Nmm2)
                            Case Is <= (0.5 * mvarfcd_Nmm2) : mvarK = 1.25
                            Case Is <= mvarfcd_Nmm2 : mvarK = 2.5 * (1 - (SigmaPrimacd_Nmm2 / mvarfcd_Nmm2))
                            Case Else : mvarK = 0
                        End Select
                    End If
                    Return mvarK
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
        End Class

        Partial Public Class Flexion
            Private mvarSeccion As JaldaFen.ClSeccion
            Private _Material As BelreMex.CMaterial
            Private _Situacion As BelreMex.EHE08.TiposSituacion
            Private mvarCalcMinGeom As Boolean
            Private mvarCalcMinMeca As Boolean
            ''' <summary>
            ''' The tension-bar diameter read by CalculaRecubrimientos when the covers are derived.
            ''' </summary>
            Private mvarDT_mm As Double
            Private mvarDC As Double
            Private mvarDcerco As Double
#Region "Recubrimientos"
            Private mvarRI As Double
            Private mvarRL As Double
            Private mvarSH As Double
            Private mvarSV As Double
            Private mvarTipoElemento As BelreMex.EHE08.TipoElemento
            ''' <summary>
            ''' Plain storage: unlike Material, changing the situation recomputes nothing here.
            ''' </summary>
            Public Property Situacion As BelreMex.EHE08.TiposSituacion
                Get
                    Return _Situacion
                End Get
                Set(value As BelreMex.EHE08.TiposSituacion)
                    _Situacion = value
                End Set
            End Property
            ''' <summary>
            ''' Assigning a material at once recomputes covers and spacings for the current
            ''' mvarDT_mm.
            ''' </summary>
            Public Property Material As BelreMex.CMaterial
                Get
                    Return Me._Material
                End Get
                Set(value As BelreMex.CMaterial)
                    Me._Material = value
                    Call CalculaRecubrimientos()
                End Set
            End Property
            ''' <summary>
            ''' Fills RI, RL, SH and SV from the concrete for the bar diameter in mvarDT_mm. With no
            ''' material assigned, the previous values are kept.
            ''' </summary>
            Private Function CalculaRecubrimientos() As Boolean
                Try
                    If _Material Is Nothing Then Exit Function
                    RI = _Material.Hormigon.DimeRI_cm(Me.mvarDT_mm)
                    RL = _Material.Hormigon.DimeRL_cm(Me.mvarDT_mm)
                    SH = _Material.Hormigon.DimeSH_cm(Me.mvarDT_mm)
                    SV = _Material.Hormigon.DimeSV_cm(Me.mvarDT_mm)
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

#End Region

#Region "Valores de calculo"
            Private mvarMinC30T As Boolean '=>para aplicar coeficientes minimos geomtricos de toda la seccion, mitad 
            Private mvarCoefMinGeoTraccion As Double
            Private mvarCoefMinGeoCompresion As Double
            Private mvarMinimosManuales As Boolean
            Public Property MinimosManuales As Boolean
                Get
                    Return mvarMinimosManuales
                End Get
                Set(value As Boolean)
                    mvarMinimosManuales = value
                End Set
            End Property
            Private mvarNMinRedondos As Integer
            Private mvarSepMaxima As Double
            'para el tema de cortante
            Private mvarDMontaje As Double
            Private AsMontaje As Double
            Private mvarIncTcortante As Double

#End Region
        End Class
    End Class
#End Region

End Class
