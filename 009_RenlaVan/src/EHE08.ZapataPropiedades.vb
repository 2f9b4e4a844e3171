' Exposes a footing's design inputs and its computed results as properties over private fields
' that live in other parts of the partial class. Most Res_ members are plain reads of arrays
' indexed by hypothesis number, or by hypothesis and vertex, that the calculation code fills. A
' few derive their value on read: the largest bar counts over all hypotheses, the resultant shear,
' the sliding and overturning safety factors, the shape label and the joined node list. The column
' and hypothesis collections are created lazily, and each wall setter recalculates the wall
' coordinates right after storing its value.
Partial Public Class EHE08
    Partial Public Class Zapata

        ''' <summary>
        ''' Backing store for PilaresZapata; it stays Nothing until the property getter first reads
        ''' it, so code in this class should go through the property rather than this field.
        ''' </summary>
        Private _PilaresZapata As ColPilaresZapata
        ''' <summary>
        ''' Backing store for Hipotesis, created lazily by its getter in the same way as
        ''' _PilaresZapata.
        ''' </summary>
        Private _Hipotesis As ColHipotesisZapata


#Region "Por Hipotesis"

        ''' <summary>
        ''' Upper-face bar count for hypothesis I, read straight from the results array with no
        ''' bounds check, so an index outside the array throws.
        ''' </summary>
        Public ReadOnly Property Res_NRedondosSup(ByVal I As Integer) As Integer
            Get
                Return _Res_NRedondosSup(I)
            End Get
        End Property
        Public ReadOnly Property Res_NRedondosInf(ByVal I As Integer) As Integer
            Get
                Return _Res_NRedondosInf(I)
            End Get
        End Property
        Public ReadOnly Property Res_AsSup_cm2(ByVal I As Integer) As Double
            Get
                Return _Res_AsSup_cm2(I)
            End Get
        End Property
        Public ReadOnly Property Res_Asinf_cm2(ByVal I As Integer) As Double
            Get
                Return _Res_AsInf_cm2(I)
            End Get
        End Property

        ''' <summary>
        ''' Largest upper bar count over hypotheses 1 to Hipotesis.Count, which means the results
        ''' array must be indexable over that range. For example, counts of 4, 6 and 5 give 6. With
        ''' no hypotheses the loop does not run and the result is 0.
        ''' </summary>
        Public ReadOnly Property Res_NumeroRedondosSup As Integer
            Get
                Dim NumeroRedondosSup As Integer = 0
                For Hipo = 1 To Hipotesis.Count
                    NumeroRedondosSup = Math.Max(Res_NRedondosSup(Hipo), NumeroRedondosSup)
                Next
                Return NumeroRedondosSup
            End Get
        End Property
        ''' <summary>
        ''' Same maximum as Res_NumeroRedondosSup, taken over the lower-face counts, and it also
        ''' gives 0 when there are no hypotheses.
        ''' </summary>
        Public ReadOnly Property Res_NumeroRedondosInf As Integer
            Get
                Dim NumeroRedondosInf As Integer = 0
                For Hipo = 1 To Hipotesis.Count
                    NumeroRedondosInf = Math.Max(Res_NRedondosInf(Hipo), NumeroRedondosInf)
                Next
                Return NumeroRedondosInf
            End Get
        End Property

        ''' <summary>
        ''' Setting the diameter only stores it. Bar counts and areas are not recalculated here.
        ''' </summary>
        Public Property DiametroSup_mm() As Double
            Get
                Return _DiametroSup_mm
            End Get
            Set(ByVal value As Double)
                _DiametroSup_mm = value
            End Set
        End Property
        Public Property DiametroInf_mm() As Double
            Get
                Return _DiametroInf_mm
            End Get
            Set(ByVal value As Double)
                _DiametroInf_mm = value
            End Set
        End Property

        Public ReadOnly Property Res_MdInf_mKNm(ByVal I As Integer) As Double
            Get
                Return _Res_MdInf_mKNm(I)
            End Get
        End Property
        Public ReadOnly Property Res_MdSup_mKNm(ByVal I As Integer) As Double
            Get
                Return _Res_MdSup_mKNm(I)
            End Get
        End Property
        Public ReadOnly Property Res_QUd_KNm(ByVal I As Integer) As Double
            Get
                Return _Res_Qud_KNm(I)
            End Get
        End Property
        Public ReadOnly Property Res_QVd_KNm(ByVal I As Integer) As Double
            Get
                Return _Res_Qvd_KNm(I)
            End Get
        End Property

        ''' <summary>
        ''' Per-hypothesis flag read from the results array, kept apart from the shear values above.
        ''' </summary>
        Public ReadOnly Property Res_Q_ArmaduraNecesaria(ByVal I As Integer) As Boolean
            Get
                Return _Res_Q_ArmaduraNecesaria(I)
            End Get
        End Property

        ''' <summary>
        ''' Stored switch only. Res_CDS_Deslizamiento computes its value whether or not this is set.
        ''' </summary>
        Public Property ComprobarDeslizamiento() As Boolean
            Get
                Return _ComprobarDeslizamiento
            End Get
            Set(ByVal value As Boolean)
                _ComprobarDeslizamiento = value
            End Set
        End Property
        ''' <summary>
        ''' Stored switch only. Res_CDS_Vuelco does not read it.
        ''' </summary>
        Public Property ComprobarVuelco() As Boolean
            Get
                Return _ComprobarVuelco
            End Get
            Set(ByVal value As Boolean)
                _ComprobarVuelco = value
            End Set
        End Property
        Public Property TensionAdm_kg_cm2() As Double
            Get
                Return _TensionAdm_kg_cm2
            End Get
            Set(ByVal value As Double)
                _TensionAdm_kg_cm2 = value
            End Set
        End Property
        Public Property Cuadrada() As Boolean
            Get
                Return _Cuadrada
            End Get
            Set(ByVal value As Boolean)
                _Cuadrada = value
            End Set
        End Property
        Public Property TipoConexion() As TipoDeConexion
            Get
                Return _TipoConexion
            End Get
            Set(ByVal value As TipoDeConexion)
                _TipoConexion = value
            End Set
        End Property
        ''' <summary>
        ''' Shape label taken from the first contour of the plan geometry. A rectangular contour is
        ''' reported as "Cuadrada" when the Cuadrada flag is set or when its two dimensions are
        ''' exactly equal (for example 2.0 and 2.0), and as "Rectangular" otherwise. Any other
        ''' contour type is "Coordenadas".
        ''' </summary>
        Public ReadOnly Property Forma() As String
            Get
                Try
                    If Me.GeometriaPlanta.ColContornos(1).TipoContorno = JaldaFen.ClContorno.TiposContorno.Rectangular Then
                        If Cuadrada Then Return "Cuadrada"
                        ' The dimensions are compared with exact Double equality, so 2.0 against
                        ' 2.0000001 yields "Rectangular".
                        If Me.GeometriaPlanta.ColContornos(1).D(1) = Me.GeometriaPlanta.ColContornos(1).D(2) Then Return "Cuadrada"
                        Return "Rectangular"
                    Else
                        Return "Coordenadas"
                    End If
                Catch ex As Exception
                    ' Any failure, such as an empty contour collection, is reported through
                    ' MostrarError and the label falls back to an empty string instead of
                    ' propagating.
                    MITEVEX.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Get
        End Property
        Public Property Nombre() As String
            Get
                Return _Nombre
            End Get
            Set(ByVal value As String)
                _Nombre = value
            End Set
        End Property
        ''' <summary>
        ''' Joins the Nudo of each column in collection order with hyphens, so columns at nodes 12
        ''' and 15 give "12-15". No columns give an empty string. Reading PilaresZapata here also
        ''' creates the collection if it was still Nothing.
        ''' </summary>
        Public ReadOnly Property Nudos() As String
            Get
                Try
                    Dim Cadena As String = ""
                    For i = 1 To PilaresZapata.Count
                        ' The separator is added before every item except the first, which leaves
                        ' no trailing hyphen.
                        If i > 1 Then Cadena += "-"
                        Cadena &= PilaresZapata(i).Nudo
                    Next
                    Return Cadena
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Get
        End Property
        Public Property CoeficienteRozamiento() As Double
            Get
                Return _CoeficienteRozamiento
            End Get
            Set(ByVal value As Double)
                _CoeficienteRozamiento = value
            End Set
        End Property

        Public ReadOnly Property Res_LZ_m(ByVal Hipo As Integer) As Double
            Get
                Return _Res_LZ_m(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_LE_m(ByVal Hipo As Integer) As Double
            Get
                Return _Res_LE_m(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_eg_m(ByVal Hipo As Integer) As Double
            Get
                Return _Res_eg_m(Hipo)
            End Get
        End Property


        ''' <summary>
        ''' Soil stress indexed by hypothesis and vertex, read from a two-dimensional results array.
        ''' </summary>
        Public ReadOnly Property Res_Tension_kg_cm2(ByVal Hipo As Integer, ByVal Vertice As Integer) As Double
            Get
                Return _Res_Tension_kg_cm2(Hipo, Vertice)
            End Get
        End Property
        Public ReadOnly Property Res_TensionMax_kg_cm2(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TensionMax_kg_cm2(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_TensionMedia_kg_cm2(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TensionMedia_kg_cm2(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_TensionMax125_kg_cm2(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TensionMax125_kg_cm2(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_TensionMin_kg_cm2(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TensionMin_kg_cm2(Hipo)
            End Get
        End Property

        Public ReadOnly Property Res_RestoN_kN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_RestoN_kN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_TotalN_kN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TotalN_kN(Hipo)
            End Get
        End Property
        ''' <summary>
        ''' Resultant horizontal force for the hypothesis, computed on each read from the U and V
        ''' components instead of being stored. For example, QU = 3 and QV = 4 give 5.
        ''' </summary>
        Public ReadOnly Property Res_TotalQ_kN(ByVal Hipo As Integer) As Double
            Get
                Return Math.Sqrt(_Res_TotalQU_kN(Hipo) ^ 2 + _Res_TotalQV_kN(Hipo) ^ 2)
            End Get
        End Property
        Public ReadOnly Property Res_TotalQDeslizamiento_kN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TotalQDeslizamiento_kN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_TotalNDeslizamiento_kN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TotalNDeslizamiento_kN(Hipo)
            End Get
        End Property


        ''' <summary>
        ''' Sliding safety factor = friction coefficient × normal force ÷ horizontal force, using
        ''' the sliding-specific totals rather than Res_TotalN_kN and Res_TotalQ_kN. For example,
        ''' 0.5 × 200 ÷ 40 = 2.5.
        ''' </summary>
        Public ReadOnly Property Res_CDS_Deslizamiento(ByVal Hipo As Integer) As Double
            Get
                Dim QTot As Double = _Res_TotalQDeslizamiento_kN(Hipo)
                ' A zero horizontal force would divide by zero, so 999 is returned to mean
                ' unbounded. Unlike Res_CDS_Vuelco, non-zero cases are not capped at 999, and the
                ' sign of N carries through to the result.
                If QTot = 0 Then Return 999.0 ' infinito
                Dim N As Double = _Res_TotalNDeslizamiento_kN(Hipo)
                Return _CoeficienteRozamiento * N / QTot
            End Get
        End Property

        ''' <summary>
        ''' Overturning safety factor, computed separately about the U and V axes as |stabilising ÷
        ''' overturning| and capped at 999, after which the smaller of the two is returned. For
        ''' example, U: 300 ÷ −100 gives 3, and V with a zero overturning moment gives 999, so the
        ''' result is 3.
        ''' </summary>
        Public ReadOnly Property Res_CDS_Vuelco(ByVal Hipo As Integer) As Double
            Get
                Dim Est As Double
                Dim MEstU As Double = Res_MestabilizadorU_mkN(Hipo)
                Dim MmV As Double = Res_MVolcadorU_mkN(Hipo)
                If MmV = 0 Then
                    Est = 999
                Else
                    ' Abs makes the ratio independent of the moment signs, and Min keeps a tiny
                    ' overturning moment from producing an unbounded factor.
                    Est = Math.Min(Math.Abs(MEstU / MmV), 999)
                End If

                Dim SEst As Double
                Dim SMEstV As Double = Res_MestabilizadorV_mkN(Hipo)
                Dim SMmV As Double = Res_MVolcadorV_mkN(Hipo)
                If SMmV = 0 Then
                    SEst = 999
                Else
                    SEst = Math.Min(Math.Abs(SMEstV / SMmV), 999)
                End If

                ' Returns the governing, smaller factor. When both are equal, the V value is
                ' returned, which is the same number.
                If Est < SEst Then Return Est Else Return SEst
            End Get
        End Property
        Public ReadOnly Property Res_TotalQU_kN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TotalQU_kN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_TotalQV_kN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TotalQV_kN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_TotalMU_mkN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TotalMU_mkN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_TotalMV_mkN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_TotalMV_mkN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_MVolcadorU_mkN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_MvolcadorU_mkN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_MVolcadorV_mkN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_MvolcadorV_mkN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_CuantiaLosa(ByVal Hipo As Integer) As Double
            Get
                Return _Res_CuantiaLosa(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_PunzTrd_Nmm2(ByVal Hipo As Integer) As Double
            Get
                Return _Res_PunzTrd_Nmm2(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_PunzTsd_Nmm2(ByVal Hipo As Integer) As Double
            Get
                Return _Res_PunzTsd_Nmm2(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_PunzCDS(ByVal Hipo As Integer) As Double
            Get
                Return _Res_PunzCDS(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_MestabilizadorU_mkN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_MestabilizadorU_mkN(Hipo)
            End Get
        End Property
        Public ReadOnly Property Res_MestabilizadorV_mkN(ByVal Hipo As Integer) As Double
            Get
                Return _Res_MestabilizadorV_mkN(Hipo)
            End Get
        End Property


#End Region

        ''' <summary>
        ''' Whole-footing results that do not depend on a hypothesis, each stored as a single value
        ''' rather than an array.
        ''' </summary>
        Public ReadOnly Property Res_AreaPlanta_m2() As Double
            Get
                Return _Res_AreaPlanta_m2
            End Get
        End Property
        Public ReadOnly Property Res_AreaDerecha_m2() As Double
            Get
                Return _Res_AreaDerecha_m2
            End Get
        End Property

        Public ReadOnly Property Res_AreaIzquierda_m2() As Double
            Get
                Return _Res_AreaIzquierda_m2
            End Get
        End Property
        Public ReadOnly Property Res_Volumen_m3() As Double
            Get
                Return _Res_Volumen_m3
            End Get
        End Property
        Public ReadOnly Property Res_PesoPropio_kN() As Double
            Get
                Return _Res_PesoPropio_kN
            End Get
        End Property

        Public Property Kah() As Double
            Get
                Return _Kah
            End Get
            Set(ByVal value As Double)
                _Kah = value
            End Set
        End Property
        ''' <summary>
        ''' The getter creates an empty collection on first access, so callers such as Nudos never
        ''' see Nothing unless it was explicitly assigned. The setter accepts Nothing, and the next
        ''' read then replaces it with a new empty collection.
        ''' </summary>
        Public Property PilaresZapata() As ColPilaresZapata
            Get
                If _PilaresZapata Is Nothing Then _PilaresZapata = New ColPilaresZapata()
                Return _PilaresZapata
            End Get
            Set(ByVal value As ColPilaresZapata)
                _PilaresZapata = value
            End Set
        End Property
        ''' <summary>
        ''' Lazily created like PilaresZapata. Its Count sets the loop range for the maximum
        ''' bar-count properties.
        ''' </summary>
        Public Property Hipotesis() As ColHipotesisZapata
            Get
                If _Hipotesis Is Nothing Then _Hipotesis = New ColHipotesisZapata
                Return _Hipotesis
            End Get
            Set(ByVal value As ColHipotesisZapata)
                _Hipotesis = value
            End Set
        End Property
        ''' <summary>
        ''' Every change to the wall position triggers CalcularCoordenadasMuro, so the wall corner
        ''' points are refreshed as soon as the value is stored.
        ''' </summary>
        Public Property UMuro() As Double
            Get
                Return _UMuro
            End Get
            Set(ByVal value As Double)
                _UMuro = value
                CalcularCoordenadasMuro()
            End Set
        End Property
        ''' <summary>
        ''' Recalculates the wall coordinates after storing the thickness, in the same way as UMuro.
        ''' </summary>
        Public Property EspesorMuro() As Double
            Get
                Return _EspesorMuro
            End Get
            Set(ByVal value As Double)
                _EspesorMuro = value
                CalcularCoordenadasMuro()
            End Set
        End Property
        ''' <summary>
        ''' Toggling the wall on or off also reruns CalcularCoordenadasMuro, and this happens even
        ''' when the value assigned is the same as before.
        ''' </summary>
        Public Property HayMuro() As Boolean
            Get
                Return _HayMuro
            End Get
            Set(ByVal value As Boolean)
                _HayMuro = value
                CalcularCoordenadasMuro()
            End Set
        End Property
        ''' <summary>
        ''' Returns the stored wall corner point as-is. Nothing in this getter recalculates it on
        ''' read, so it reflects the last CalcularCoordenadasMuro run.
        ''' </summary>
        Public ReadOnly Property CoordenadaMuro1s() As PointF
            Get
                Return _Muro1s
            End Get
        End Property
        Public ReadOnly Property CoordenadaMuro1i() As PointF
            Get
                Return _Muro1i
            End Get
        End Property
        ''' <summary>
        ''' Second wall corner pair, returned from stored fields in the same way as the first pair.
        ''' </summary>
        Public ReadOnly Property CoordenadaMuro2s() As PointF
            Get
                Return _Muro2s
            End Get
        End Property
        Public ReadOnly Property CoordenadaMuro2i() As PointF
            Get
                Return _Muro2i
            End Get
        End Property

    End Class

End Class
