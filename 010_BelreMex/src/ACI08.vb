' Models a concrete material to ACI 318-08 rules, nested as ACI08.Hormigon: strength-derived
' properties, exposure-driven cover and bar spacing, stress–strain laws for section analysis, and
' a text save/load format. State lives in auto-properties plus private cover fields. Unless cover
' is fixed manually, DimeRecubrimiento_mm recomputes minimum cover and margin into those fields
' whenever any cover property is read, so cover follows the current exposure, strength and service
' life. The spacing methods read RecNominal_mm, and DimeNumeroRedondosFila builds on the spacing
' methods. Grabar writes a tagged key=value block that Leer parses back, and Clonar/Copiar copy
' the same settings between instances.
Imports EVROLIN
Imports TallaVik

''' <summary>
''' Outer container for the code-specific material types; it holds no state of its own.
''' </summary>
Public Class ACI08
#Region "Constructor"
    Public Sub New()
    End Sub
#End Region
#Region "Hormigon"
    ''' <summary>
    ''' One concrete definition. The strength, exposure and spacing settings drive every derived
    ''' value, which is recomputed on each read rather than cached, except E_Nmm2, which is stored.
    ''' </summary>
    Public Class Hormigon
#Region "Metodos adicionales"
        ''' <summary>
        ''' Instance overload that supplies this concrete's own ecu (fixed 0.003) and eco
        ''' (strength-dependent) to the shared CurvaturaUltima, so callers only pass geometry and
        ''' the steel strain limit.
        ''' </summary>
        Function CurvaturaUltima(XFN As Double, Canto As Double, CantoUtil As Double, Xmin As Double, Xmax As Double, esu As Double) As Double
            Return CurvaturaUltima(XFN, Canto, CantoUtil, Xmin, Xmax, ecu, eco, esu)
        End Function
        ''' <summary>
        ''' Maps a steel strain to a strength reduction factor, interpolated linearly between 0.65
        ''' and 0.9. Worked example: EpsAcero 0.0035 gives 0.65 + 0.0015 × 250/3 = 0.775. The slope
        ''' 250/3 makes the two ends meet, since 0.003 × 250/3 = 0.25 and 0.65 + 0.25 = 0.9.
        ''' </summary>
        Public Shared Function PhiMinoracion(EpsAcero As Double) As Double
            Try
                Select Case EpsAcero
                    Case Is <= 0.002#
                        Return 0.65
                    Case Is >= 0.005#
                        Return 0.9
                    Case Else
                        Return 0.65 + (EpsAcero - 0.002#) * 250 / 3
                End Select
            Catch ex As Exception
                ' The function has no Return after the error is shown, so it yields the Double
                ' default 0.
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Returns the ultimate curvature (strain over distance) for a given neutral axis depth
        ''' XFN, measured in the same units as Canto, CantoUtil and Xmin. It picks whichever
        ''' material limit governs. Every "Return Nothing" yields 0 because the return type is
        ''' Double, so a zero divisor gives 0 curvature rather than an exception.
        ''' </summary>
        Public Shared Function CurvaturaUltima(XFN As Double, Canto As Double, CantoUtil As Double, Xmin As Double, XMax As Double, ecu As Double, eco As Double, esu As Double) As Double
            Try
                'Si la fibra neutra no sale de la sección (XFN<=Canto)
                If XFN <= Canto Then
                    ' Depth at which the steel strain esu and the concrete strain ecu are reached
                    ' together: ecu·d/(ecu+esu) past Xmin. Example: ecu 0.003, esu 0.01, CantoUtil
                    ' 45, Xmin 0 gives 0.003 × 45/0.013 ≈ 10.38.
                    Dim XminHormigon As Double = Xmin + ecu * CantoUtil / (ecu + esu)
                    ' At or above that depth the steel limit governs, and the curvature is esu
                    ' over the distance from the axis to the steel (or to the full depth when
                    ' CantoUtil is 0 or does not exceed XFN). Example: XFN 5, CantoUtil 45, esu
                    ' 0.01 gives 0.01/40 = 0.00025.
                    If XFN <= XminHormigon Then    'Hormigon no entra en compresión
                        If CantoUtil <> 0 And CantoUtil > XFN Then
                            If Canto - XFN = 0 Then Return Nothing
                            Return esu / (CantoUtil - XFN)   'Deformación ultima menor de las dos (hormigón, acero)
                        Else
                            If Canto - XFN = 0 Then Return Nothing
                            Return esu / (Canto - XFN)
                        End If
                    Else                        'Hormigón no alcanza el canto útil en compresión
                        ' Past the balanced depth the concrete limit governs: ecu over the
                        ' compressed depth. Example: XFN 20, Xmin 0 gives 0.003/20 = 0.00015.
                        If XFN - Xmin = 0 Then Return Nothing
                        Return ecu / (XFN - Xmin)
                    End If
                Else    'Puede que el pilar este en compresión en todas las fibras
                    ' An axis more than 999 section depths away is treated as uniform compression,
                    ' with zero curvature.
                    If XFN > 999 * Canto Then Return 0
                    If ecu <> 0 Then
                        ' Fully compressed section: the strain is pinned at eco at this depth,
                        ' which lies (ecu−eco)/ecu of the way down from Xmin. Example: ecu 0.003,
                        ' eco 0.002, Canto 50, Xmin 0 gives 16.67; XFN 60 then gives 0.002/43.33 ≈
                        ' 4.6e-5.
                        Dim PosicionAparicionFibraDeHormigonComprimida As Double = Xmin + (ecu - eco) / ecu * (Canto - Xmin)   'Si XFN es mayor que PosicionAparicionFibraDeHormigonComprimida aparecen fibras de hormigón en compresión
                        If XFN - PosicionAparicionFibraDeHormigonComprimida <> 0 Then Return eco / (XFN - PosicionAparicionFibraDeHormigonComprimida)
                    End If
                End If
                ' Reached only when ecu is 0 or the pinned depth equals XFN; returns 0.
                Return Nothing
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
#End Region
#Region "Variables internas"
        ''' <summary>
        ''' Selects the concrete stress block used by X_ParteComprimida and TensionEnFibra_Nmm2.
        ''' </summary>
        Public Enum Diagramas
            ACI08_Rectangular
            ACI08_ParabolaRectangulo
        End Enum
        ''' <summary>
        ''' General exposure category. It sets the base minimum cover, the base minimum strength and
        ''' the designation suffix.
        ''' </summary>
        Public Enum TiposAmbiente
            SinDefinir
            F_Freezing
            S_Sulfate
            P_Permeability
            C_Corrosion
        End Enum
        ''' <summary>
        ''' Specific exposure classes, grouped by their leading letter. Each group is handled as one
        ''' case when raising minimum cover and minimum strength.
        ''' </summary>
        Public Enum TiposAmbEspecificos
            SinDefinir
            F0
            F1
            F2
            F3
            S0
            S1
            S2
            S3
            P0
            P1
            C0
            C1
            C2
        End Enum
        ''' <summary>
        ''' Concrete use: plain, reinforced or prestressed. It sets the designation prefix (MC, C,
        ''' PC) and the base minimum strength.
        ''' </summary>
        Public Enum TiposIndicativo
            EnMasa
            Armado
            Pretensado
        End Enum
        ''' <summary>
        ''' Stored and saved, but the designation adds nothing for it.
        ''' </summary>
        Public Enum TiposConsistencia
            Seca
            Plastica
            Blanda
            Fluida
        End Enum
        ''' <summary>
        ''' Execution control level. Intenso lowers the cover margin to 5 mm, or to 0 for precast
        ''' work; any other value keeps 10 mm.
        ''' </summary>
        Public Enum TiposControlEjecucion
            Normal
            Intenso
        End Enum

        ''' <summary>
        ''' Backing field for AmbClaseGeneral. It must be written through the property so that
        ''' _AmbClaseGeneralTexto stays in step.
        ''' </summary>
        Private _AmbClaseGeneral As TiposAmbiente
        ''' <summary>
        ''' Display text of the general class, with underscores turned into spaces by the
        ''' AmbClaseGeneral setter.
        ''' </summary>
        Private _AmbClaseGeneralTexto As String
        ''' <summary>
        ''' Minimum cover in mm. It is overwritten on every cover read unless
        ''' FijarRecubrimientoManualmente is True; only then does a set value persist.
        ''' </summary>
        Private _RecMinimo_mm As Double
        ''' <summary>
        ''' Cover tolerance margin in mm, added to the minimum cover to give the nominal cover. It
        ''' follows the same overwrite rule as _RecMinimo_mm.
        ''' </summary>
        Private _RecMargen_mm As Double
        Private _ControlEjecucion As TiposControlEjecucion
#End Region
#Region "Variables publicas"
        ''' <summary>
        ''' Specified compressive strength f'c in N/mm². The strength-derived properties (Ec, fctm,
        ''' eco, Beta1, f1cd) all read it live.
        ''' </summary>
        Public Property fc_Nmm2 As Double
        ''' <summary>
        ''' Lower bound of the f'ci range; it is only stored, copied and saved here.
        ''' </summary>
        Public Property fci_Min_Nmm2 As Double = 25
        Public Property fci_Max_Nmm2 As Double = 35
        Public Property E_Nmm2 As Double
        ''' <summary>
        ''' The default 23500 equals 4700·√25, the Ec of the default 25 N/mm² concrete.
        ''' </summary>
        Public Property Ei_Nmm2 As Double = 23500
        Public Property J1 As Double
        Public Property J2 As Double
        ''' <summary>
        ''' Chooses the stress block; the constructor defaults it to ACI08_Rectangular.
        ''' </summary>
        Public Property Diagrama As Diagramas
        Public Property HormigonadoVertical As Boolean
        ''' <summary>
        ''' Aggregate size in mm. It feeds the default bar spacings (0.8× and 1.25× factors) and
        ''' replaces the "A" token in custom spacing formulas.
        ''' </summary>
        Public Property TMArido As Double
        Public Property Consistencia As TiposConsistencia
        Public Property IndicativoHormigon As TiposIndicativo
        ''' <summary>
        ''' Service life in years. A value of 100 or more moves every cover table to its higher
        ''' entry.
        ''' </summary>
        Public Property VidaUtil As Integer
        Public Property EsPrefabricado As Boolean = False
        ''' <summary>
        ''' When True, the stored minimum cover and margin are used as set and are never recomputed.
        ''' </summary>
        Public Property FijarRecubrimientoManualmente As Boolean
        Public Property AmbClaseEspecifica As TiposAmbEspecificos
        Public ReadOnly Property AmbClaseGeneralTexto As String
            Get
                ' The setter stores the enum name, and SinDefinir has no underscore, so the
                ' undefined class shows as empty text.
                If _AmbClaseGeneralTexto = "SinDefinir" Then Return ""
                Return _AmbClaseGeneralTexto
            End Get
        End Property
        Public Property Densidad_kg_m3 As Double
        Public ReadOnly Property Densidad_kN_m3 As Double
            Get
                ' Converts the kg/m³ density by multiplying by gl_g and dividing by 1000.
                Return Densidad_kg_m3 * gl_g / 1000.0
            End Get
        End Property
        Public Property OcultarAmbiente As Boolean
        Public ReadOnly Property AmbClaseGeneralDescripcion As String
            Get
                Dim Resp As String = ""
                ' Full English description of the general class, with "-" for undefined. Unlike
                ' AmbClaseGeneralTexto, it is not used in the designation.
                Select Case _AmbClaseGeneral
                    Case ACI08.Hormigon.TiposAmbiente.SinDefinir
                        Resp = "-"
                    Case ACI08.Hormigon.TiposAmbiente.F_Freezing
                        Resp = "Freezing and thawing"
                    Case ACI08.Hormigon.TiposAmbiente.S_Sulfate
                        Resp = "Sulfate"
                    Case ACI08.Hormigon.TiposAmbiente.P_Permeability
                        Resp = "Requiring low permeability"
                    Case ACI08.Hormigon.TiposAmbiente.C_Corrosion
                        Resp = "Requiring corrosion protection for reinforcement"
                End Select
                Return Resp
            End Get
        End Property
        Public Property AmbClaseGeneral As TiposAmbiente
            Get
                Return _AmbClaseGeneral
            End Get
            Set(value As TiposAmbiente)
                _AmbClaseGeneral = value
                ' The text is derived only here, so setting the field directly would leave a stale
                ' description. Example: P_Permeability becomes "P Permeability".
                _AmbClaseGeneralTexto = value.ToString
                _AmbClaseGeneralTexto = _AmbClaseGeneralTexto.Replace("_", " ")
            End Set
        End Property
        Public ReadOnly Property AmbClaseEspecificaTexto As String
            Get
                ' Reads the backing field of the AmbClaseEspecifica auto-property. The result
                ' matches the enum name except that SinDefinir gives "", which the designation
                ' logic treats as "no specific class".
                Select Case _AmbClaseEspecifica
                    Case TiposAmbEspecificos.SinDefinir
                        Return ""
                    Case TiposAmbEspecificos.F0
                        Return "F0"
                    Case TiposAmbEspecificos.F1
                        Return "F1"
                    Case TiposAmbEspecificos.F2
                        Return "F2"
                    Case TiposAmbEspecificos.F3
                        Return "F3"
                    Case TiposAmbEspecificos.S0
                        Return "S0"
                    Case TiposAmbEspecificos.S1
                        Return "S1"
                    Case TiposAmbEspecificos.S2
                        Return "S2"
                    Case TiposAmbEspecificos.S3
                        Return "S3"
                    Case TiposAmbEspecificos.P0
                        Return "P0"
                    Case TiposAmbEspecificos.P1
                        Return "P1"
                    Case TiposAmbEspecificos.C0
                        Return "C0"
                    Case TiposAmbEspecificos.C1
                        Return "C1"
                    Case TiposAmbEspecificos.C2
                        Return "C2"
                    Case Else
                        Return ""
                End Select
            End Get
        End Property
        ''' <summary>
        ''' Builds the designation text, such as "C-25" or "C-25-F2", and through the ByRef argument
        ''' returns the minimum strength for the use and exposure. The base minimum comes from use
        ''' plus general class; specific F, P and C classes can then only raise it through Math.Max.
        ''' Example: Armado, SinDefinir, F2 gives 25 and then max(25, 30) = 30; Pretensado with P1
        ''' gives 30 and then 35.
        ''' </summary>
        Public Function DimeDenominacion(Optional ByRef FCKMinimo As Double = Nothing) As String
            Try
                Dim Resp As String = ""
                If IndicativoHormigon = TiposIndicativo.EnMasa Then
                    Resp = "MC"
                    Select Case _AmbClaseGeneral
                        Case TiposAmbiente.SinDefinir
                            FCKMinimo = 20
                        Case Else
                            FCKMinimo = 1000
                    End Select
                ElseIf IndicativoHormigon = TiposIndicativo.Armado Then
                    Resp = "C"
                    Select Case _AmbClaseGeneral
                        Case TiposAmbiente.SinDefinir
                            FCKMinimo = 25
                        Case TiposAmbiente.F_Freezing, TiposAmbiente.P_Permeability, TiposAmbiente.C_Corrosion
                            FCKMinimo = 30
                        Case TiposAmbiente.S_Sulfate
                            FCKMinimo = 35
                    End Select
                ElseIf IndicativoHormigon = TiposIndicativo.Pretensado Then
                    Resp = "PC"
                    Select Case _AmbClaseGeneral
                        Case TiposAmbiente.SinDefinir
                            FCKMinimo = 25
                        Case Else
                            FCKMinimo = 30
                    End Select
                End If
                ' Formatting with an empty style gives the general number form, so 25 prints as
                ' "25" and 27.5 as "27.5".
                Resp &= "-" & Format(_fc_Nmm2, "")
                Select Case Consistencia
                    Case ACI08.Hormigon.TiposConsistencia.Seca
                    Case ACI08.Hormigon.TiposConsistencia.Plastica
                    Case ACI08.Hormigon.TiposConsistencia.Blanda
                    Case ACI08.Hormigon.TiposConsistencia.Fluida
                End Select
                ' A specific class takes precedence over the general one in the suffix, and only
                ' its first two characters are used.
                If AmbClaseEspecificaTexto <> "" Then
                    Resp &= "-" & Trim(Left(AmbClaseEspecificaTexto, 2))
                ElseIf AmbClaseGeneralTexto <> "" Then
                    Dim Abr As String = AmbClaseGeneralTexto
                    ' The general class text is passed through Datos.VCad with an empty separator
                    ' before it is appended.
                    Abr = Datos.VCad(Abr, "").Trim
                    Resp &= "-" & Abr
                End If
                Select Case _AmbClaseEspecifica
                    Case TiposAmbEspecificos.F0, TiposAmbEspecificos.F1, TiposAmbEspecificos.F2, TiposAmbEspecificos.F3
                        FCKMinimo = Math.Max(FCKMinimo, 30)
                    Case TiposAmbEspecificos.P0, TiposAmbEspecificos.P1
                        If IndicativoHormigon = TiposIndicativo.EnMasa Or IndicativoHormigon = TiposIndicativo.Armado Then
                            FCKMinimo = Math.Max(FCKMinimo, 30)
                        Else
                            FCKMinimo = Math.Max(FCKMinimo, 35)
                        End If
                    Case TiposAmbEspecificos.C0, TiposAmbEspecificos.C1, TiposAmbEspecificos.C2
                        FCKMinimo = Math.Max(FCKMinimo, 35)
                End Select
                Return Resp
            Catch ex As Exception
                ' On error the message is shown and an empty designation is returned; FCKMinimo
                ' keeps whatever value it had reached.
                MsgBox(ex.ToString)
                Return ""
            End Try
        End Function
        Public ReadOnly Property Denominacion As String
            Get
                ' The minimum strength from the call is discarded; only the text is wanted here.
                Dim fck As Double = 0
                Return DimeDenominacion(fck)
            End Get
        End Property
        ''' <summary>
        ''' When a Fijar flag is True, the matching Formula string replaces the default rule for
        ''' that cover or spacing.
        ''' </summary>
        Public Property FijarRI As Boolean
        Public Property FijarRL As Boolean
        Public Property FijarSH As Boolean
        Public Property FijarSV As Boolean
        Public Property FormulaRI As String
        Public Property FormulaRL As String
        Public Property FormulaSH As String
        Public Property FormulaSV As String
        ''' <summary>
        ''' Recomputes the minimum cover in mm and writes it to _RecMinimo_mm as it goes. The
        ''' general exposure class sets the base; F_Freezing takes the undefined class's base, which
        ''' its specific classes then raise. The thresholds are a service life of 100 and fc of
        ''' 40 N/mm². For example, P_Permeability with fc 30 and life 50 gives 20.
        ''' </summary>
        Private ReadOnly Property CalculaRecMinimo_mm As Double
            Get
                ' Base cover from the general class. Any general value not listed leaves the
                ' previous _RecMinimo_mm in place, because this getter writes into the field
                ' rather than into a local.
                Select Case _AmbClaseGeneral
                    Case ACI08.Hormigon.TiposAmbiente.SinDefinir, ACI08.Hormigon.TiposAmbiente.F_Freezing
                        If _VidaUtil < 100 Then
                            _RecMinimo_mm = 15
                        Else
                            _RecMinimo_mm = 25
                        End If
                    Case ACI08.Hormigon.TiposAmbiente.C_Corrosion
                        If _fc_Nmm2 >= 40 Then
                            If _VidaUtil < 100 Then
                                _RecMinimo_mm = 10
                            Else
                                _RecMinimo_mm = 20
                            End If
                        Else
                            If _VidaUtil < 100 Then
                                _RecMinimo_mm = 15
                            Else
                                _RecMinimo_mm = 25
                            End If
                        End If
                    Case ACI08.Hormigon.TiposAmbiente.P_Permeability
                        If _fc_Nmm2 >= 40 Then
                            If _VidaUtil < 100 Then
                                _RecMinimo_mm = 15
                            Else
                                _RecMinimo_mm = 25
                            End If
                        Else
                            If _VidaUtil < 100 Then
                                _RecMinimo_mm = 20
                            Else
                                _RecMinimo_mm = 30
                            End If
                        End If
                    Case ACI08.Hormigon.TiposAmbiente.S_Sulfate
                        If _VidaUtil < 100 Then
                            _RecMinimo_mm = 35
                        Else
                            _RecMinimo_mm = 40
                        End If
                End Select
                'Hay condiciones especificas de exposición
                Select Case _AmbClaseEspecifica
                    Case TiposAmbEspecificos.SinDefinir
                        'Nada
                    Case TiposAmbEspecificos.F0, TiposAmbEspecificos.F1, TiposAmbEspecificos.F2, TiposAmbEspecificos.F3
                        If _fc_Nmm2 >= 40 Then
                            If _VidaUtil < 100 Then
                                _RecMinimo_mm = Math.Max(_RecMinimo_mm, 15)
                            Else
                                _RecMinimo_mm = Math.Max(_RecMinimo_mm, 25)
                            End If
                        Else
                            If _VidaUtil < 100 Then
                                _RecMinimo_mm = Math.Max(_RecMinimo_mm, 25)
                            Else
                                _RecMinimo_mm = Math.Max(_RecMinimo_mm, 50)
                            End If
                        End If
                    Case TiposAmbEspecificos.P0, TiposAmbEspecificos.P1
                        If _fc_Nmm2 >= 40 Then
                            If _VidaUtil < 100 Then
                                _RecMinimo_mm = Math.Max(_RecMinimo_mm, 20)
                            Else
                                _RecMinimo_mm = Math.Max(_RecMinimo_mm, 35)
                            End If
                        Else
                            If _VidaUtil < 100 Then
                                _RecMinimo_mm = Math.Max(_RecMinimo_mm, 40)
                            Else
                                _RecMinimo_mm = Math.Max(_RecMinimo_mm, 80)
                            End If
                        End If
                    Case TiposAmbEspecificos.S0, TiposAmbEspecificos.S1, TiposAmbEspecificos.S2, TiposAmbEspecificos.S3
                        If _VidaUtil < 100 Then
                            _RecMinimo_mm = Math.Max(_RecMinimo_mm, 40)
                        Else
                            _RecMinimo_mm = Math.Max(_RecMinimo_mm, 55)
                        End If
                    Case TiposAmbEspecificos.C0, TiposAmbEspecificos.C1, TiposAmbEspecificos.C2

                End Select
                ' The result is already stored in _RecMinimo_mm, which is what
                ' DimeRecubrimiento_mm depends on.
                Return _RecMinimo_mm
            End Get
        End Property
        Public Property RecMargen_mm As Double
            Get
                ' Called first so that the margin returned is current for the present settings;
                ' the return value is ignored.
                DimeRecubrimiento_mm()
                Return _RecMargen_mm
            End Get
            Set(value As Double)
                _RecMargen_mm = value
            End Set
        End Property
        Public Property RecMinimo_mm As Double
            Get
                ' Reading the minimum also recomputes it, unless cover is manual, so a value set
                ' before the flag is cleared does not survive the next read.
                DimeRecubrimiento_mm()
                Return _RecMinimo_mm
            End Get
            Set(value As Double)
                _RecMinimo_mm = value
            End Set
        End Property
        Public ReadOnly Property RecNominal_mm As Double
            Get
                ' Nominal cover = minimum + margin. Example: SinDefinir, life 50, Normal control
                ' gives 15 + 10 = 25 mm; with Intenso control and in-situ work it gives 15 + 5 =
                ' 20 mm.
                Return DimeRecubrimiento_mm()
            End Get
        End Property
        ''' <summary>
        ''' Single point that refreshes both cover fields and returns their sum. In manual mode it
        ''' only sums the stored values.
        ''' </summary>
        Private Function DimeRecubrimiento_mm() As Double
            Try
                If FijarRecubrimientoManualmente Then
                    'Nada
                Else
                    ' The local value is not used further; the call matters because
                    ' CalculaRecMinimo_mm writes _RecMinimo_mm, which the Return reads.
                    Dim RecMinimo As Double = CalculaRecMinimo_mm
                    If _ControlEjecucion = ACI08.Hormigon.TiposControlEjecucion.Intenso Then
                        If _EsPrefabricado Then
                            _RecMargen_mm = 0
                        Else
                            _RecMargen_mm = 5
                        End If
                    Else
                        _RecMargen_mm = 10
                    End If
                End If
                ' On an exception the message is shown and the function returns the Double default
                ' 0.
                Return _RecMinimo_mm + _RecMargen_mm
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Function
        ''' <summary>
        ''' The four _cm wrappers divide the mm results by 10, so the Nothing (0) results of the mm
        ''' versions pass through as 0.
        ''' </summary>
        Public Function DimeRI_cm(Diametro_mm As Double) As Double
            Return DimeRI_mm(Diametro_mm) / 10
        End Function
        Public Function DimeRL_cm(Diametro_mm As Double) As Double
            Return DimeRL_mm(Diametro_mm) / 10
        End Function
        Public Function DimeSH_cm(Diametro_mm As Double) As Double
            Return DimeSH_mm(Diametro_mm) / 10
        End Function
        Public Function DimeSV_cm(Diametro_mm As Double) As Double
            Return DimeSV_mm(Diametro_mm) / 10
        End Function
        ''' <summary>
        ''' Bottom cover for a bar of the given diameter. A custom formula has its tokens
        ''' substituted and is then parsed with A_Double; a missing formula gives 0. By default the
        ''' rule is max(diameter, 0.8·aggregate, nominal cover); for example 16 mm bars, 20 mm
        ''' aggregate and 25 mm cover give max(16, 16, 25) = 25.
        ''' </summary>
        Public Function DimeRI_mm(Diametro_mm As Double) As Double
            Try
                Dim Resp As Double
                If FijarRI Then
                    Dim Formula As String = FormulaRI
                    If Formula Is Nothing Then Return Nothing
                    ' Tokens are replaced in the order D, A, RN, each with the current-culture
                    ' Format of the value.
                    Formula = Formula.Replace("D", Format(Diametro_mm))
                    Formula = Formula.Replace("A", Format(TMArido))
                    Formula = Formula.Replace("RN", Format(RecNominal_mm))
                    Resp = Formula.A_Double(False)
                Else
                    Resp = Math.Max(Diametro_mm, Math.Max(0.8 * TMArido, RecNominal_mm))
                End If
                Return Resp
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Function
        ''' <summary>
        ''' Side cover, built like DimeRI_mm but with a 1.25 aggregate factor. Example: 16 mm bars,
        ''' 20 mm aggregate and 25 mm cover give max(16, 25, 25) = 25.
        ''' </summary>
        Public Function DimeRL_mm(Diametro_mm As Double) As Double
            Try
                Dim Resp As Double
                If FijarRL Then
                    Dim Formula As String = FormulaRL
                    If Formula Is Nothing Then Return Nothing
                    Formula = Formula.Replace("D", Format(Diametro_mm))
                    Formula = Formula.Replace("A", Format(TMArido))
                    Formula = Formula.Replace("RN", Format(RecNominal_mm))
                    Resp = Formula.A_Double(False)
                Else
                    Resp = Math.Max(Diametro_mm, Math.Max(1.25 * TMArido, RecNominal_mm))
                End If
                Return Resp
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Function
        ''' <summary>
        ''' Clear horizontal bar spacing. The default is max(diameter, 1.25·aggregate, 20 mm) and
        ''' does not involve cover; with 20 mm aggregate it is at least 25.
        ''' </summary>
        Public Function DimeSH_mm(Diametro_mm As Double) As Double
            Try
                Dim Resp As Double
                If FijarSH Then
                    Dim Formula As String = FormulaSH
                    If Formula Is Nothing Then Return Nothing
                    Formula = Formula.Replace("D", Format(Diametro_mm))
                    Formula = Formula.Replace("A", Format(TMArido))
                    Formula = Formula.Replace("RN", Format(RecNominal_mm))
                    Resp = Formula.A_Double(False)
                Else
                    Resp = Math.Max(Diametro_mm, Math.Max(1.25 * TMArido, 20))
                End If
                Return Resp
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Function
        ''' <summary>
        ''' Clear vertical spacing between bar layers. The default is max(diameter, 20 mm).
        ''' </summary>
        Public Function DimeSV_mm(Diametro_mm As Double) As Double
            Try
                Dim Resp As Double
                If FijarSV Then
                    Dim Formula As String = FormulaSV
                    If Formula Is Nothing Then Return Nothing
                    Formula = Formula.Replace("D", Format(Diametro_mm))
                    Formula = Formula.Replace("A", Format(TMArido))
                    Formula = Formula.Replace("RN", Format(RecNominal_mm))
                    Resp = Formula.A_Double(False)
                Else
                    Resp = Math.Max(Diametro_mm, 20)
                End If
                Return Resp
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Function
#End Region
#Region "Otras propiedades"
        ''' <summary>
        ''' Initial modulus from f'c. It is computed live, whereas E_Nmm2 keeps the copy taken in
        ''' the constructor and is not updated when fc changes. Example: fc 25 gives 4700 × 5 =
        ''' 23500.
        ''' </summary>
        Public ReadOnly Property Ec_Nmm2 As Double
            Get
                '   LIMITES DE 20 A 40 N/mm2
                'EHE (MPa):                      4700*Raiz(fc)
                'Model Code 2010 (MPa):          21500*((Fcm/10)^(1/3))
                'CTE (MPa):                      8500*((Fcm)^(1/3))
                'Eurocódigo (MPa):               22000*((Fcm/10)^(0,3))
                'ACI 318-08 (MPa):               4700*Raiz(fc)
                Return 4700 * Math.Sqrt(fc_Nmm2)
            End Get
        End Property
        ''' <summary>
        ''' Returns only the minimum-strength output of DimeDenominacion, discarding the text.
        ''' </summary>
        Public ReadOnly Property fckMinimo As Double
            Get
                Dim Resp As Double
                DimeDenominacion(Resp)
                Return Resp
            End Get
        End Property
        ''' <summary>
        ''' Strength factor: 0.6·fc up to 60 N/mm², then (0.9 − fc/200)·fc with a floor of 0.5·fc.
        ''' Example: fc 70 gives 0.55 × 70 = 38.5; from fc 80 up the floor applies, so fc 80 gives
        ''' 40.
        ''' </summary>
        Public ReadOnly Property f1cd As Double
            Get
                Dim Resp As Double
                Dim fc As Double = fc_Nmm2
                If _fc_Nmm2 > 60 Then
                    Resp = (0.9 - _fc_Nmm2 / 200) * fc
                    If Resp < 0.5 * fc Then Resp = 0.5 * fc
                Else
                    Resp = fc * 0.6
                End If
                Return Resp
            End Get
        End Property
        Public ReadOnly Property fctk As Double
            Get
                ' Characteristic tensile strength taken as 70% of the mean; at fc 25 that is 0.7 ×
                ' 2.565 ≈ 1.80.
                Return fctm * 0.7
            End Get
        End Property
        Public ReadOnly Property fctm As Double
            Get
                ' Mean tensile strength. It is 0.3·fc^(2/3) up to 50 N/mm² (fc 25 gives ≈ 2.565)
                ' and 0.58·√fc above that (fc 64 gives 4.64).
                If _fc_Nmm2 > 50 Then
                    Return 0.58 * _fc_Nmm2 ^ 0.5
                End If
                Return 0.3 * _fc_Nmm2 ^ (2 / 3)
            End Get
        End Property
        ''' <summary>
        ''' Default property, so an instance indexed by a depth in mm returns it. The flexural
        ''' tensile strength grows by (1.6 − h/1000) for shallow members and never drops below fctm.
        ''' Example: h 300 gives 1.3·fctm; from 600 mm up it is fctm.
        ''' </summary>
        Default Public ReadOnly Property fctmfl(Canto_mm As Double) As Double
            Get
                Return Math.Max(fctm, (1.6 - Canto_mm / 1000) * fctm)
            End Get
        End Property
        Public ReadOnly Property ecu As Double
            Get
                ' Ultimate concrete strain, fixed regardless of strength. It is the crushing limit
                ' in TensionEnFibra_Nmm2 and CurvaturaUltima.
                Return 0.003
            End Get
        End Property
        Public ReadOnly Property eco As Double
            Get
                ' Strain at which the parabola reaches peak stress. It rises above 50 N/mm² as
                ' 0.000085·√(fc − 50); for example fc 66 gives 0.002 + 0.000085 × 4 = 0.00234.
                If _fc_Nmm2 <= 50 Then
                    Return 0.002
                Else
                    Return 0.002 + 0.000085 * (_fc_Nmm2 - 50) ^ 0.5
                End If
            End Get
        End Property
        Public ReadOnly Property Beta1_DiagramaRectangular As Double
            Get
                ' The depth factor falls 0.05 per 7 N/mm² above 28 and is clamped at 0.65.
                ' Example: fc 42 gives 0.85 − 0.10 = 0.75; fc 70 would give 0.55, so 0.65 is
                ' returned.
                If _fc_Nmm2 <= 28 Then Return 0.85
                Dim Prop As Double = (_fc_Nmm2 - 28) / 7 * 0.05
                Return Math.Max(0.65, 0.85 - Prop)
            End Get
        End Property
        ''' <summary>
        ''' A new instance starts from constructor defaults and is then overwritten by Copiar.
        ''' Returns Nothing if the copy fails.
        ''' </summary>
        Public Function Clonar() As Hormigon
            Try
                Dim Clon As Hormigon = New Hormigon
                If Copiar(Me, Clon) Then
                    Return Clon
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Copies settings property by property; members not listed keep the destination's current
        ''' values. A Nothing source returns False.
        ''' </summary>
        Public Shared Function Copiar(Origen As ACI08.Hormigon, Destino As ACI08.Hormigon) As Boolean
            Try
                If Origen Is Nothing Then Return False
                If Destino Is Nothing Then Destino = New Hormigon
                With Destino
                    .fc_Nmm2 = Origen.fc_Nmm2
                    .fci_Max_Nmm2 = Origen.fci_Max_Nmm2
                    .fci_Min_Nmm2 = Origen.fci_Min_Nmm2
                    .HormigonadoVertical = Origen.HormigonadoVertical
                    .Consistencia = Origen.Consistencia
                    .IndicativoHormigon = Origen.IndicativoHormigon
                    .AmbClaseGeneral = Origen.AmbClaseGeneral
                    .AmbClaseEspecifica = Origen.AmbClaseEspecifica
                    .TMArido = Origen.TMArido
                    .FijarRI = Origen.FijarRI
                    .FijarRL = Origen.FijarRL
                    .FijarSH = Origen.FijarSH
                    .FijarSV = Origen.FijarSV
                    ' Reading the source cover through its getter recomputes it first, unless the
                    ' source is manual, so the copy receives the source's current cover.
                    .RecMinimo_mm = Origen.RecMinimo_mm
                    .RecMargen_mm = Origen.RecMargen_mm
                    .FormulaRI = Origen.FormulaRI
                    .FormulaRL = Origen.FormulaRL
                    .FormulaSH = Origen.FormulaSH
                    .FormulaSV = Origen.FormulaSV
                    .VidaUtil = Origen.VidaUtil
                    .EsPrefabricado = Origen.EsPrefabricado
                    .FijarRecubrimientoManualmente = Origen.FijarRecubrimientoManualmente
                    .Densidad_kg_m3 = Origen.Densidad_kg_m3
                    .OcultarAmbiente = Origen.OcultarAmbiente
                    .J1 = Origen.J1
                    .J2 = Origen.J2
                    .E_Nmm2 = Origen.E_Nmm2
                    .Ei_Nmm2 = Origen.Ei_Nmm2
                    .Diagrama = Origen.Diagrama
                End With
                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function
#End Region
#Region "Números redondos por fila"
        ''' <summary>
        ''' Counts how many bars fit in one row across a section width given in metres. The sum b −
        ''' 2·sides − 2·stirrups + one gap, divided by (bar + gap) in cm, is taken down to a whole
        ''' number. A non-zero RLPrefijado_cm replaces the computed side cover.
        ''' </summary>
        Public Function DimeNumeroRedondosFila(AnchoSeccion_m As Double, ByRef DL_mm As Double, ByRef DCerco_mm As Double, Optional RLPrefijado_cm As Double = 0) As Integer
            Try
                Dim RL As Double
                If RLPrefijado_cm = 0 Then
                    RL = DimeRL_cm(DL_mm)
                Else
                    RL = RLPrefijado_cm
                End If
                Dim SepH As Double = DimeSH_cm(DL_mm)
                Dim Resp As Integer
                Dim N As Double
                If DL_mm / 10 + SepH = 0 Then
                    N = 0
                Else
                    ' Example: width 0.30 m, 16 mm bars, 8 mm stirrups, side cover and gap 2.5 cm
                    ' give (30 − 5 − 1.6 + 2.5)/(1.6 + 2.5) = 25.9/4.1 ≈ 6.32.
                    N = (AnchoSeccion_m * 100 - 2 * RL - 2 * DCerco_mm / 10 + SepH) / (DL_mm / 10 + SepH)
                End If
                ' CInt rounds to the nearest value, so the next step subtracts one when it rounded
                ' up, giving the floor: 6.32 becomes 6, and 6.6 becomes 7 and then 6.
                Resp = CInt(N)
                If Resp > N Then Resp -= 1
                Return Resp
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Function


#End Region
#Region "Imprimir / Leer / Grabar"
        ''' <summary>
        ''' Returns four report lines: a blank line, the material name with its designation, f'c
        ''' with two decimals padded through STR_PonEspacios to width 23, and another blank line.
        ''' </summary>
        Public Function Imprimir() As String()
            Try
                Dim Resp(3) As String
                Dim Pos As Integer = 23
                Resp(0) = ""
                Resp(1) = "     " & My.Resources.UserMsg.Hormigon & "    '" & Denominacion & "'"
                Resp(2) = "              " & ("f'c =" & Format(fc_Nmm2, "0.00").STR_PonEspacios(10, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False)
                Resp(3) = ""
                Return Resp
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Serialises the settings as "- key=value" lines between HORMIGON_ACI08 tags in the format
        ''' Leer expects. Cover values are written only in manual mode, and formulas only when their
        ''' Fijar flag is set.
        ''' </summary>
        Public Function Grabar() As String
            Try
                Dim Mas As String = "<HORMIGON_ACI08>"
                Mas &= vbCrLf
                ' The designation is written for readability; Leer has no case for this key, so it
                ' is skipped on load.
                Mas &= vbCrLf & "- Denominacion=" & Me.Denominacion
                Mas &= vbCrLf & "- f'c(N/mm2)=" & Me.fc_Nmm2.ToString
                If Me.HormigonadoVertical Then Mas &= vbCrLf & "- Hormigonado_vertical=S"
                Mas &= vbCrLf & "- E(N/mm2)=" & Me.E_Nmm2.ToString
                Mas &= vbCrLf & "- f'ci(min)(N/mm2)=" & Me.fci_Min_Nmm2.ToString
                Mas &= vbCrLf & "- f'ci(max)(N/mm2)=" & Me.fci_Max_Nmm2.ToString
                Mas &= vbCrLf & "- Ei(N/mm2)=" & Me.Ei_Nmm2.ToString
                Mas &= vbCrLf & "- Indicativo=" & Me.IndicativoHormigon.ToString
                Mas &= vbCrLf & "- Consistencia=" & Me.Consistencia.ToString
                Mas &= vbCrLf & "- Arido=" & Me.TMArido.ToString
                Mas &= vbCrLf & "- Clase_general=" & Me.AmbClaseGeneral.ToString
                Mas &= vbCrLf & "- Clase_especifica=" & Me.AmbClaseEspecifica.ToString
                Mas &= vbCrLf & "- Densidad(kg/m3)=" & Me.Densidad_kg_m3.ToString
                Mas &= vbCrLf & "- Vida_util=" & Me.VidaUtil.ToString
                If Me.EsPrefabricado Then
                    Mas &= vbCrLf & "- Tipo_ejecucion=Prefabricado"
                Else
                    Mas &= vbCrLf & "- Tipo_ejecucion=In_situ"
                End If
                If Me.FijarRecubrimientoManualmente Then
                    Mas &= vbCrLf & "- RecNominalManual=S"
                    Mas &= vbCrLf & "- RecMinimo_mm=" & Me.RecMinimo_mm.ToString
                    Mas &= vbCrLf & "- RecMargen_mm=" & Me.RecMargen_mm.ToString
                Else
                    Mas &= vbCrLf & "- RecNominalManual=N"
                End If
                If Me.FijarRI Then
                    Mas &= vbCrLf & "- FijarRecInferior=S"
                    Mas &= vbCrLf & "- RecInferior=" & Me.FormulaRI
                Else
                    Mas &= vbCrLf & "- FijarRecInferior=N"
                End If
                If Me.FijarRL Then
                    Mas &= vbCrLf & "- FijarRecLateral=S"
                    Mas &= vbCrLf & "- RecLateral=" & Me.FormulaRL
                Else
                    Mas &= vbCrLf & "- FijarRecLateral=N"
                End If
                If Me.FijarSH Then
                    Mas &= vbCrLf & "- FijarSepHorizontal=S"
                    Mas &= vbCrLf & "- SepHorizontal=" & Me.FormulaSH
                Else
                    Mas &= vbCrLf & "- FijarSepHorizontal=N"
                End If
                If Me.FijarSV Then
                    Mas &= vbCrLf & "- FijarSepVertical=S"
                    Mas &= vbCrLf & "- SepVertical=" & Me.FormulaSV
                Else
                    Mas &= vbCrLf & "- FijarSepVertical=N"
                End If
                Mas &= vbCrLf & "- J1=" & Me.J1.ToString
                Mas &= vbCrLf & "- J2=" & Me.J2.ToString
                Mas &= vbCrLf & "- Diagrama=" & Me.Diagrama.ToString
                Mas &= vbCrLf
                Mas &= vbCrLf & "</HORMIGON_ACI08>"
                ' Every gl_SepDec character in the whole block, formulas included, is replaced by
                ' a period, and Leer reverses this on each line before parsing.
                If gl_SepDec <> "." Then Mas = Mas.Replace(gl_SepDec, ".")
                Return Mas
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Scans from LineaInicial for any of three opening tags, then applies each recognised key
        ''' until a matching closing tag, whose index is returned in LineaFinal. It returns True
        ''' once an opening tag has been seen, even if no closing tag follows, in which case
        ''' LineaFinal is left unchanged.
        ''' </summary>
        Public Function Leer(Lineas As String(), Optional LineaInicial As Integer = 0, Optional ByRef LineaFinal As Integer = 0) As Boolean
            Try
                Dim Inicial_OK As Boolean = False
                For N As Integer = LineaInicial To Lineas.GetUpperBound(0)
                    Dim Linea As String = Lineas(N)
                    If Linea Is Nothing Then Linea = ""
                    If Linea.Trim <> "" Then
                        If Inicial_OK Then
                            If Linea.Trim = "</ACI08.MATERIAL>" Or Linea.Trim = "</ACI08.HORMIGON>" Or Linea.Trim = "</HORMIGON_ACI08>" Then
                                LineaFinal = N
                                Exit For
                            End If
                            ' Var is the key obtained through Datos.VCad, with any leading dash
                            ' removed; each Case reads its value from Linea.
                            Dim Var As String = Datos.VCad(Linea, "=")
                            If Var <> "" Then
                                If Var.Substring(0, 1) = "-" Then Var = Var.Substring(1).Trim
                                ' The period is turned back into gl_SepDec before the numeric
                                ' parses below.
                                If gl_SepDec <> "." Then Linea = Linea.Replace(".", gl_SepDec)
                                Select Case Var
                                    Case "f'c(N/mm2)"
                                        Me.fc_Nmm2 = Linea.A_Double(False)
                                    Case "Hormigonado_vertical"
                                        Me.HormigonadoVertical = (Linea.Trim = "S")
                                    Case "f'ci(min)(N/mm2)"
                                        Me.fci_Min_Nmm2 = Linea.A_Double(False)
                                    Case "f'ci(max)(N/mm2)"
                                        Me.fci_Max_Nmm2 = Linea.A_Double(False)
                                    Case "Ei(N/mm2)"
                                        Me.Ei_Nmm2 = Linea.A_Double(False)
                                    Case "E(N/mm2)"
                                        Me.E_Nmm2 = Linea.A_Double(False)
                                    Case "Indicativo"
                                        Select Case Linea.Trim
                                            Case "Armado"
                                                Me.IndicativoHormigon = ACI08.Hormigon.TiposIndicativo.Armado
                                            Case "EnMasa"
                                                Me.IndicativoHormigon = ACI08.Hormigon.TiposIndicativo.EnMasa
                                            Case "Pretensado"
                                                Me.IndicativoHormigon = ACI08.Hormigon.TiposIndicativo.Pretensado
                                        End Select
                                    Case "Consistencia"
                                        Select Case Linea.Trim
                                            Case "Blanda"
                                                Me.Consistencia = ACI08.Hormigon.TiposConsistencia.Blanda
                                            Case "Fluida"
                                                Me.Consistencia = ACI08.Hormigon.TiposConsistencia.Fluida
                                            Case "Plastica"
                                                Me.Consistencia = ACI08.Hormigon.TiposConsistencia.Plastica
                                            Case "Seca"
                                                Me.Consistencia = ACI08.Hormigon.TiposConsistencia.Seca
                                        End Select
                                    Case "Arido"
                                        Me.TMArido = Linea.A_Double(False)
                                    Case "Clase_general"
                                        Select Case Linea.Trim
                                            Case "F_Freezing"
                                                ' Assigning through the property also refreshes the
                                                ' general-class text. Unknown or empty values fall
                                                ' back to SinDefinir.
                                                Me.AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.F_Freezing
                                            Case "S_Sulfate"
                                                Me.AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.S_Sulfate
                                            Case "P_Permeability"
                                                Me.AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.P_Permeability
                                            Case "C_Corrosion"
                                                Me.AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.C_Corrosion
                                            Case "SinDefinir", "", "-"
                                                Me.AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.SinDefinir
                                            Case Else
                                                Me.AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.SinDefinir
                                        End Select
                                    Case "Clase_especifica"
                                        ' Only the first two characters are matched, so a value
                                        ' such as "F2 severe" still maps to F2.
                                        If Linea.Trim <> "" Then Linea = Linea.Trim.Substring(0, 2)
                                        Select Case Linea.Trim
                                            Case "F0"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F0
                                            Case "F1"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F1
                                            Case "F2"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F2
                                            Case "F3"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.F3
                                            Case "S0"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.S0
                                            Case "S1"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.S1
                                            Case "S2"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.S2
                                            Case "S3"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.S3
                                            Case "P0"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.P0
                                            Case "P1"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.P1
                                            Case "C0"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.C0
                                            Case "C1"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.C1
                                            Case "C2"
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.C2
                                            Case Else
                                                Me.AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.SinDefinir
                                        End Select
                                    Case "Densidad(kg/m3)"
                                        Me.Densidad_kg_m3 = Linea.A_Double(False)
                                    Case "Vida_util"
                                        ' Service life is parsed as a Double and converted with
                                        ' CInt, which rounds.
                                        Me.VidaUtil = CInt(Linea.A_Double(False))
                                    Case "Tipo_ejecucion"
                                        Select Case Linea.Trim
                                            Case "Prefabricado"
                                                Me.EsPrefabricado = True
                                            Case Else
                                                Me.EsPrefabricado = False
                                        End Select
                                    Case "RecNominalManual"
                                        Select Case Linea.Trim
                                            Case "S"
                                                Me.FijarRecubrimientoManualmente = True
                                            Case Else
                                                Me.FijarRecubrimientoManualmente = False
                                        End Select
                                    Case "RecMinimo_mm"
                                        ' This stored value survives later reads only if
                                        ' RecNominalManual=S was also loaded.
                                        Me.RecMinimo_mm = Linea.A_Double(False)
                                    Case "RecMargen_mm"
                                        Me.RecMargen_mm = Linea.A_Double(False)
                                    Case "FijarRecInferior"
                                        Select Case Linea.Trim
                                            Case "S"
                                                Me.FijarRI = True
                                            Case Else
                                                Me.FijarRI = False
                                        End Select
                                    Case "RecInferior"
                                        Me.FormulaRI = Linea.Trim
                                    Case "FijarRecLateral"
                                        Select Case Linea.Trim
                                            Case "S"
                                                Me.FijarRL = True
                                            Case Else
                                                Me.FijarRL = False
                                        End Select
                                    Case "RecLateral"
                                        Me.FormulaRL = Linea.Trim
                                    Case "FijarSepHorizontal"
                                        Select Case Linea.Trim
                                            Case "S"
                                                Me.FijarSH = True
                                            Case Else
                                                Me.FijarSH = False
                                        End Select
                                    Case "SepHorizontal"
                                        Me.FormulaSH = Linea.Trim
                                    Case "FijarSepVertical"
                                        Select Case Linea.Trim
                                            Case "S"
                                                Me.FijarSV = True
                                            Case Else
                                                Me.FijarSV = False
                                        End Select
                                    Case "SepVertical"
                                        Me.FormulaSV = Linea.Trim
                                    Case "J1"
                                        Me.J1 = Linea.A_Double(False)
                                    Case "J2"
                                        Me.J2 = Linea.A_Double(False)
                                    Case "Diagrama"
                                        Select Case Linea.Trim
                                            Case "ACI08_Rectangular"
                                                Me.Diagrama = Diagramas.ACI08_Rectangular
                                            Case "ACI08_ParabolaRectangulo"
                                                Me.Diagrama = Diagramas.ACI08_ParabolaRectangulo
                                        End Select
                                End Select
                            End If

                        Else
                            If Linea.Trim = "<ACI08.MATERIAL>" Or Linea.Trim = "<ACI08.HORMIGON>" Or Linea.Trim = "<HORMIGON_ACI08>" Then Inicial_OK = True
                        End If
                    End If
                Next
                ' In the catch path the function returns the Boolean default False.
                Return Inicial_OK
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function

#End Region
#Region "Parabola Rectangulo"
        ''' <summary>
        ''' Depth of the compression block for a neutral axis depth, never exceeding the section
        ''' depth CantoH. The rectangular block uses β1·x, so fc 35, x 200 and h 500 give 0.8 × 200
        ''' = 160. The parabola-rectangle block uses x clipped to [0, CantoH]. Non-positive depths
        ''' give 0.
        ''' </summary>
        Public ReadOnly Property X_ParteComprimida(CantoH As Double, X_FibraNeutra As Double) As Double
            Get
                Try
                    Select Case Diagrama
                        Case ACI08.Hormigon.Diagramas.ACI08_Rectangular
                            Select Case X_FibraNeutra
                                Case Is <= 0
                                    Return 0
                                Case Else
                                    Return Math.Min(Beta1_DiagramaRectangular * X_FibraNeutra, CantoH)
                            End Select
                        Case ACI08.Hormigon.Diagramas.ACI08_ParabolaRectangulo
                            Select Case X_FibraNeutra
                                Case Is <= 0
                                    Return 0
                                Case Is <= CantoH
                                    Return X_FibraNeutra
                                Case Else
                                    Return CantoH
                            End Select
                        Case Else

                    End Select
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End Get
        End Property
        ''' <summary>
        ''' Concrete stress at one fiber, with X_Fibra measured from the compressed face. Fibers
        ''' outside (0, X_ZonaComprimida] carry nothing. The rectangular block is a flat 0.85·fc;
        ''' the parabola-rectangle block depends on the fiber strain.
        ''' </summary>
        Public Function TensionEnFibra_Nmm2(CantoH As Double, X_ZonaComprimida As Double, X_Fibra As Double, Deformacion As Double, Optional ByRef RespRompe As Boolean = False) As Double
            Try
                RespRompe = False

                If X_Fibra <= 0 Then Return 0
                If X_Fibra > X_ZonaComprimida Then Return 0
                Select Case Diagrama
                    Case ACI08.Hormigon.Diagramas.ACI08_Rectangular
                        Return 0.85 * fc_Nmm2
                    Case ACI08.Hormigon.Diagramas.ACI08_ParabolaRectangulo
                        ' A strain beyond ecu flags crushing through RespRompe and returns 0, so
                        ' callers can tell failure apart from an unloaded fiber.
                        If Deformacion > ecu Then
                            RespRompe = True
                            Return 0
                        ElseIf Deformacion >= eco Then
                            Return 0.85 * fc_Nmm2
                        ElseIf Deformacion >= 0.0 Then
                            Dim fc As Double = 0.85 * fc_Nmm2
                            ' Parabolic branch reaching 0.85·fc at eco. Example: fc 25 (peak
                            ' 21.25), eco 0.002, strain 0.001 gives −21.25/4e-6 × 1e-6 + 21.25 ≈
                            ' 15.94 N/mm².
                            Return -fc / (eco ^ 2) * (Deformacion - eco) ^ 2 + fc
                        Else
                            Return 0
                        End If
                    Case Else
                        Return 0
                End Select
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return 0
            End Try
        End Function

#End Region
#Region "constructor"
        ''' <summary>
        ''' fc_Nmm2 must be set before E_Nmm2 is taken from Ec_Nmm2, which gives 23500 for fc 25.
        ''' Setting AmbClaseGeneral through its property also initialises the general-class text.
        ''' </summary>
        Public Sub New()
            Consistencia = ACI08.Hormigon.TiposConsistencia.Plastica
            VidaUtil = 50
            fc_Nmm2 = 25
            TMArido = 20
            AmbClaseGeneral = ACI08.Hormigon.TiposAmbiente.SinDefinir
            AmbClaseEspecifica = ACI08.Hormigon.TiposAmbEspecificos.SinDefinir
            IndicativoHormigon = ACI08.Hormigon.TiposIndicativo.Armado
            Densidad_kg_m3 = 2500
            Diagrama = ACI08.Hormigon.Diagramas.ACI08_Rectangular
            J1 = 2.2 'Coef.Redistribución (=1 isostática, >1 hiperestática)
            J2 = 1   '!:1 cargas normales >1 creep
            E_Nmm2 = Ec_Nmm2
        End Sub
#End Region
    End Class
#End Region
End Class
