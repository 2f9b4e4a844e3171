Imports SL.Dibujo
Imports BelreMex.EHE08
Imports BelreMex
Imports System.Drawing
Imports EVROLIN

''' <summary>
''' Vertex and bar collections are indexed from 1, and the arrays built here (bars, perimetral bar
''' points, sub-contour areas) leave index 0 unused.
''' </summary>
Public Class ClContorno

#Region "General"

    ''' <summary>
    ''' Shape parameters, used at indices 1 to 6 (index 0 is unused); their meaning depends on
    ''' TipoContorno, as AsignarVertices, TextoDimension and Calcular_J_Torsion read them. Writes
    ''' through the D property rebuild the vertices, while AplicarCoeficiente and the Redondos case
    ''' write the array directly.
    ''' </summary>
    Private _D(6) As Double

    ''' <summary>
    ''' Coordinate system handed to every vertex and coordinate bar in asignarCoordenadas, which
    ''' uses it to turn local coordinates (uc, vc) into global ones (U, V); Calc_X, Calc_Y and their
    ''' inverses go through it as well.
    ''' </summary>
    Private _sistema As New __Sistema2D(0, 0, 0)

    ''' <summary>
    ''' A new system only reaches the geometry because the setter calls AsignarVertices, which
    ''' pushes it into every vertex and bar again.
    ''' </summary>
    Public Property sistema() As __Sistema2D
        Get
            Return _sistema
        End Get
        Set(value As __Sistema2D)
            _sistema = value
            AsignarVertices()
        End Set
    End Property
    ''' <summary>
    ''' Moves the origin on the current system object and rebuilds the vertices so their global
    ''' coordinates follow; there is no getter, the value is read back through sistema.X_Origen.
    ''' </summary>
    Public WriteOnly Property U_Origen() As Double
        Set(value As Double)
            sistema.X_Origen = value
            AsignarVertices()
        End Set
    End Property
    ''' <summary>
    ''' Same as U_Origen for the vertical origin coordinate.
    ''' </summary>
    Public WriteOnly Property V_Origen() As Double
        Set(value As Double)
            sistema.Y_Origen = value
            AsignarVertices()
        End Set
    End Property
    ''' <summary>
    ''' Contorno en metros: el que crea el serializador XML.
    ''' </summary>
    Public Sub New()
        ' Chaining to the unit constructor gives deserialised contours the same perimetral bar
        ' defaults as contours built in code.
        Me.New("m")
    End Sub
    ''' <summary>
    ''' Puede ser necesario un parámetro de instancia UdLongitud_ situado más o menos como está centro en Versiones
    ''' </summary>
    ''' <param name="UdLongitud_"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal UdLongitud_ As String)

        ' Defaults for perimetral reinforcement, 16 mm bars with 4 cm mechanical cover, later
        ' converted to section units in DimeCoordenadasArmaduraPerimetral and
        ' CalculaDistanciasArmaduras_m.
        ArmaduraPerimetralDiametro_mm = 16
        ArmaduraPerimetralRecubrimientoMecanico_cm = 4
        ' The stored unit is what PasarArmaduraPerimetralACoordenadas passes when generating bar
        ' coordinates; the other methods take the section unit as a parameter instead.
        _UdLongitud = UdLongitud_

    End Sub
    ''' <summary>
    ''' Unidades a las que está referenciada la geometría del elemento que está en _UdLongitud y no en la sección a la que pertenece
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend _UdLongitud As String
    ''' <summary>
    ''' Rotation is written straight into the backing system and the vertices rebuilt; like U_Origen
    ''' it has no getter.
    ''' </summary>
    Public WriteOnly Property giroGrados() As Double
        Set(value As Double)
            _sistema.giroGrados = value
            AsignarVertices()
        End Set
    End Property

    ''' <summary>
    ''' When True, CalcularCentroOrigen overwrites _Incremento_u and _Incremento_v on every
    ''' AsignarVertices for the parametric shapes, so values set through Incremento_u and
    ''' Incremento_v do not survive for those types; PorCoordenadas keeps them.
    ''' </summary>
    Public Property CentrarOrigen As Boolean
    Private _Incremento_u As Double

    ''' <summary>
    ''' Offset of the shape inside the local system, added to every parametric vertex; setting it
    ''' rebuilds the vertices.
    ''' </summary>
    Public Property Incremento_u() As Double
        Get
            Return _Incremento_u
        End Get
        Set(value As Double)
            _Incremento_u = value
            AsignarVertices()
        End Set
    End Property
    Private _Incremento_v As Double

    Public Property Incremento_v() As Double
        Get
            Return _Incremento_v
        End Get
        Set(value As Double)
            _Incremento_v = value
            AsignarVertices()
        End Set
    End Property

    ''' <summary>
    ''' Not serialised. When Nothing, CalcularN uses a ratio of 1 for everything and Dibuja fills
    ''' with translucent light gray.
    ''' </summary>
    <Xml.Serialization.XmlIgnore> Public Property Material As CMaterial

    ''' <summary>
    ''' Optional material whose modulus CalcularN subtracts from Material's, so the contour
    ''' contributes only the difference of the two moduli.
    ''' </summary>
    <Xml.Serialization.XmlIgnore> Public Property MaterialDescontar As CMaterial

    ''' <summary>
    ''' Results of CalcularPropiedades with RespectoEjesContorno False, that is moments about the
    ''' global origin rather than about the centroid. _Area is shared and overwritten by either kind
    ''' of call.
    ''' </summary>
    Private _Area As Double
    Private _IX As Double
    Private _IY As Double
    Private _SX As Double
    Private _SY As Double
    Private mvarXG As Double 'Distancia del centro de gravedad al origen de la sección, según el contorno, medida sobre el eje X
    Private mvarYG As Double 'Distancia del centro de gravedad al origen de la sección, según el contorno, medida sobre el eje Y

    ''' <summary>
    ''' Results of CalcularPropiedades with RespectoEjesContorno True, already moved to the centroid
    ''' with the parallel-axis rule, so _SXc and _SYc end up close to zero.
    ''' </summary>
    Private _SXc As Double
    Private _SYc As Double
    Private _IXc As Double
    Private _IYc As Double
    Private mvarXGc As Double 'Distancia del centro de gravedad al eje local, medida sobre el eje X del contorno
    Private mvarYGc As Double 'Distancia del centro de gravedad al eje local, medida sobre el eje Y del contorno


    Private _Area1 As Double
    Private _IX1 As Double
    Private _IY1 As Double
    Private _XG1 As Double
    Private _YG1 As Double

    Private _IXc1 As Double
    Private _IYc1 As Double
    Private _XGc1 As Double
    Private _YGc1 As Double


    ''' <summary>
    ''' Created on first read, so callers never get Nothing; assigning Nothing is allowed and the
    ''' next read creates an empty collection.
    ''' </summary>
    Private _ColVertices As ColVertices

    Public Property ColVertices() As ColVertices
        Get
            If _ColVertices Is Nothing Then _ColVertices = New ColVertices
            Return _ColVertices
        End Get
        Set(value As ColVertices)
            _ColVertices = value
        End Set
    End Property

    ''' <summary>
    ''' Bars given by coordinates. They enter the bar array only when HayArmadoPorCoordenadas is
    ''' True, but AnchoMax and CantoMax read them regardless of that flag.
    ''' </summary>
    Private _ColArmaduras As ColArmado

    Public Property ColArmaduras() As ColArmado
        Get
            If _ColArmaduras Is Nothing Then _ColArmaduras = New ColArmado
            Return _ColArmaduras
        End Get
        Set(ByVal value As ColArmado)
            _ColArmaduras = value
        End Set
    End Property

    ''' <summary>
    ''' Ring count and 1-based ring areas, rebuilt by the polygon branch of CalcularPropiedades and
    ''' read by Dibuja to tell solids from holes; the circular branch leaves a two-element array of
    ''' zeros.
    ''' </summary>
    Private mvarNumeroSubContornos As Integer
    Private mvarAreaSubContorno() As Double


    Private _SignoCambiado As Boolean ' Para saber si se ha cambiado el signo de las propiedades, debido a la normativa, respecto a los signos según coordenadas

    ''' <summary>
    ''' Set True by the first successful CalcularPropiedades and never cleared in this class;
    ''' SignoCambiado uses it to run one calculation lazily.
    ''' </summary>
    Private _Calculado As Boolean

    ''' <summary>
    ''' Modular ratios from CalcularN: _n1 is used for CTipoAccion.Permanente, _n2 for
    ''' Permanente_sin_retraccion and _n0 for anything else. After CalcularPropiedades they hold the
    ''' contour's ratios, not the bars'.
    ''' </summary>
    Private _n0 As Double
    Private _n1 As Double
    Private _n2 As Double

    Public ReadOnly Property n0() As Double
        Get
            Return _n0
        End Get
    End Property
    Public ReadOnly Property n1() As Double
        Get
            Return _n1
        End Get
    End Property
    Public ReadOnly Property n2() As Double
        Get
            Return _n2
        End Get
    End Property

    ''' <summary>
    ''' Sign rule applied at the end of CalcularPropiedades: SegunCoordenadas keeps the sign given
    ''' by vertex order, Macizo forces a positive area and Hueco a negative one.
    ''' </summary>
    Public Property Signo As Signos

    ''' <summary>
    ''' Contour area without bars, homogenised with the contour's ratio and negated together with
    ''' the other results when the sign is changed.
    ''' </summary>
    Public Property A_sin_armaduras As Double

    Public Property Orden As Integer

    ''' <summary>
    ''' Reference modulus for homogenisation; the short CalcularPropiedades overload and
    ''' SignoCambiado reuse it, and the long overload overwrites it when SeccionReducida is True.
    ''' </summary>
    Public Property Ehomog_Nmm2 As Double

    Public Property MostrarArmado As Boolean

    ''' <summary>
    ''' Perimetral bars are generated per vertex from numeroRedondosArmadoPerimetral, using the
    ''' cover and diameter below.
    ''' </summary>
    Public Property HayArmadoPerimetral As Boolean

    Public Property ArmaduraPerimetralRecubrimientoMecanico_cm As Double

    Public Property ArmaduraPerimetralDiametro_mm As Double

    Public Property HayArmadoPorCoordenadas As Boolean

    ''' <summary>
    ''' Bar array rebuilt by CalculaDistanciasArmaduras_m: slots 1 to _Armadura_Numero are valid,
    ''' slot 0 and any trailing slots hold empty defaults. It stays Nothing until that method has
    ''' run.
    ''' </summary>
    Private _Armadura_Numero As Integer
    Private _Armaduras() As Armadura
    Private _Armadura_CantoUtil_m As Double
    Private _Armadura_As_cm2 As Double

    Public ReadOnly Property Armadura_Numero() As Integer
        Get
            Return _Armadura_Numero
        End Get
    End Property
    ''' <summary>
    ''' Default indexer with no bounds check of its own: indices above Armadura_Numero return empty
    ''' structures rather than failing, as long as they fall inside the array.
    ''' </summary>
    Default Public Property Armaduras(ByVal Indice As Integer) As Armadura
        Get
            Return _Armaduras(Indice)
        End Get
        Set(ByVal value As Armadura)
            _Armaduras(Indice) = value
        End Set
    End Property
    ''' <summary>
    ''' Effective depth, the largest DistFibraSup_m among the current bars, or 0 with none.
    ''' </summary>
    Public ReadOnly Property Armadura_CantoUtil_m() As Double
        Get
            Return _Armadura_CantoUtil_m
        End Get
    End Property
    Public ReadOnly Property Armadura_As_cm2() As Double
        Get
            Return _Armadura_As_cm2
        End Get
    End Property

    ''' <summary>
    ''' Extremes cached by AnchoMax (U) and CantoMax (V) the last time either found a point; the _m
    ''' readers only scale the cached value, so they reflect that last call and not later geometry
    ''' changes.
    ''' </summary>
    Private _UMinCalc As Double
    Private _UMaxCalc As Double
    Private _VMinCalc As Double
    Private _VMaxCalc As Double
    Public ReadOnly Property UMinCalc() As Double
        Get
            Return _UMinCalc
        End Get
    End Property
    Public ReadOnly Property UMinCalc_m(Coef_m As Double) As Double
        Get
            Return _UMinCalc * Coef_m
        End Get
    End Property
    Public ReadOnly Property UMaxCalc() As Double
        Get
            Return _UMaxCalc
        End Get
    End Property
    Public ReadOnly Property UMaxCalc_m(Coef_m As Double) As Double
        Get
            Return _UMaxCalc * Coef_m
        End Get
    End Property
    Public ReadOnly Property VMinCalc() As Double
        Get
            Return _VMinCalc
        End Get
    End Property
    Public ReadOnly Property VMinCalc_m(Coef_m As Double) As Double
        Get
            Return _VMinCalc * Coef_m
        End Get
    End Property
    Public ReadOnly Property VMaxCalc() As Double
        Get
            Return _VMaxCalc
        End Get
    End Property
    Public ReadOnly Property VMaxCalc_m(Coef_m As Double) As Double
        Get
            Return _VMaxCalc * Coef_m
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the bar array from three sources in turn, coordinate bars, perimetral bars and the
    ''' circles of a Redondos contour, giving each its area in cm², diameters, local and global
    ''' position and its offsets in metres from the section's minimum fibre and centroid.
    ''' Seccion_XG_m and Seccion_Ymin_m are the section's centroid U and minimum V already in
    ''' metres, and Coef_m converts contour units to metres. Returns True; after an error it shows
    ''' the message and returns False with a partially filled array.
    ''' </summary>
    Public Function CalculaDistanciasArmaduras_m(Seccion_XG_m As Double, Seccion_Ymin_m As Double, Seccion_UdLongitud As String, Coef_m As Double) As Boolean
        Try

            ' Counters restart so repeated calls rebuild the array rather than add to it.
            _Armadura_Numero = 0
            _Armadura_As_cm2 = 0

            Dim Elementos As Integer = 0
            If HayArmadoPorCoordenadas Then Elementos = ColArmaduras.Count
            ReDim _Armaduras(Elementos)
            If HayArmadoPorCoordenadas Then
                Dim Cont As Integer = ColArmaduras.Count
                Dim I As Integer
                For I = 1 To Cont
                    Dim area As Double = ColArmaduras.Item(I).As_cm2
                    ' As_cm2 is converted to section area units to get a diameter in section
                    ' units: with the section in metres, 3.1416 cm² becomes 0.00031416 m² and the
                    ' diameter 0.02 m.
                    Dim areacm2 As Double = EHE08.CalculaUnidades(TiposUnidades.Area, area, "cm2", Seccion_UdLongitud & "2")
                    Dim diam As Double = Math.Sqrt(areacm2 / Math.PI) * 2
                    ' Multiplying by 100 turns cm² into mm², so this is the diameter in
                    ' millimetres: 3.1416 cm² gives 314.16 mm² and a diameter of 20.
                    Dim diamcm As Double = Math.Sqrt(area * 100 / Math.PI) * 2
                    Dim u_m As Double = ColArmaduras.Item(I).U * Coef_m
                    ' Offsets in metres: Sep is the bar's U minus the section centroid's U, fibra
                    ' its V minus the section's minimum V. A bar at v = 0.45 m in a section whose
                    ' minimum v is 0 gets 0.45.
                    Dim Sep As Double = u_m - Seccion_XG_m
                    Dim v_m As Double = ColArmaduras.Item(I).V * Coef_m
                    Dim fibra As Double = v_m - Seccion_Ymin_m
                    ' Bars with zero area are skipped entirely, so they neither count nor take a
                    ' slot; the slot follows _Armadura_Numero, not I.
                    If Not area = 0 Then
                        _Armadura_Numero += 1
                        _Armadura_As_cm2 += area
                        With _Armaduras(_Armadura_Numero)
                            .Diametro = diam
                            .Diametro_mm = diamcm
                            .As_cm2 = area
                            .DistFibraSup_m = fibra
                            .SepVerticalG_m = Sep
                            .U = ColArmaduras.Item(I).U
                            .V = ColArmaduras.Item(I).V
                            .uc = ColArmaduras.Item(I).uc
                            .vc = ColArmaduras.Item(I).vc
                            .TipoDef = TipoDefArmado.Coordenadas
                        End With
                    End If
                Next
            End If

            ' Total requested perimetral bars, used only to size the array; the polygon branch of
            ' DimeCoordenadasArmaduraPerimetral emits one point fewer per vertex and the circular
            ' branch exactly this many, so the array is always large enough.
            Dim Num_Redondos_Perimetral As Integer = 0
            If HayArmadoPerimetral Then
                Dim I As Integer
                For I = 1 To ColVertices.Count
                    Num_Redondos_Perimetral += ColVertices.Item(I).numeroRedondosArmadoPerimetral
                Next
            End If
            If Num_Redondos_Perimetral > 0 Then
                ' Preserve keeps the coordinate bars already stored; the +1 leaves a spare slot.
                ReDim Preserve _Armaduras(Num_Redondos_Perimetral + _Armadura_Numero + 1)
                If HayArmadoPerimetral Then
                    ' The millimetre diameter divided by 10 gives centimetres, so d_mm holds cm
                    ' and areaRedondo is in cm²: 16 mm gives 1.6 cm and π·0.8² ≈ 2.01 cm².
                    Dim d_mm As Double = ArmaduraPerimetralDiametro_mm / 10
                    Dim areaRedondo As Double = Math.PI * (d_mm / 2) ^ 2
                    ' Diameter in section units, used as the drawn size and, halved, as the radius
                    ' in CalcularPropiedades.
                    Dim diamRedondo As Double = EHE08.CalculaUnidades(TiposUnidades.Longitud, ArmaduraPerimetralDiametro_mm, "mm", Seccion_UdLongitud)
                    ' Two passes over the same outline: local coordinates for uc and vc, global
                    ' ones for U, V and the metre offsets. Both arrays hold their points from
                    ' index 1.
                    Dim coord_c() As PointF = DimeCoordenadasArmaduraPerimetral(Seccion_UdLongitud, True)
                    Dim coord() As PointF = DimeCoordenadasArmaduraPerimetral(Seccion_UdLongitud, False)
                    Dim I As Integer
                    For I = 1 To coord.GetUpperBound(0)
                        _Armadura_Numero += 1
                        _Armadura_As_cm2 += areaRedondo
                        With _Armaduras(_Armadura_Numero)
                            .Diametro_mm = ArmaduraPerimetralDiametro_mm
                            .Diametro = diamRedondo
                            .As_cm2 = areaRedondo
                            .DistFibraSup_m = coord(I).Y * Coef_m - Seccion_Ymin_m
                            .SepVerticalG_m = coord(I).X * Coef_m - Seccion_XG_m
                            .U = coord(I).X
                            .V = coord(I).Y
                            .uc = coord_c(I).X
                            .vc = coord_c(I).Y
                            .TipoDef = TipoDefArmado.Perimetral
                        End With
                    Next
                End If
            End If

            ' In a Redondos contour each vertex circle is itself a bar. The array grows by the
            ' vertex count on top of its current upper bound, keeping the bars already stored.
            If TipoContorno = TiposContorno.Redondos Then
                Num_Redondos_Perimetral = ColVertices.Count
                Dim Ultimo As Integer = Me._Armaduras.GetUpperBound(0) + Num_Redondos_Perimetral
                ReDim Preserve Me._Armaduras(Ultimo)
                Dim I As Integer
                For I = 1 To ColVertices.Count
                    Dim Radio_cm As Double = ColVertices.Item(I).radio
                    ' The vertex radius is in section units; converting it to cm gives the area in
                    ' cm², so Radio_cm actually holds section units and Radio centimetres. With
                    ' the section in metres, radius 0.008 becomes 0.8 cm, area 2.01 cm², Diametro
                    ' 0.016 and Diametro_mm 16.
                    Dim Radio As Double = EHE08.CalculaUnidades(TiposUnidades.Longitud, Radio_cm, Seccion_UdLongitud, "cm")
                    Dim area As Double = Math.PI * Radio ^ 2
                    If Not area = 0 Then
                        _Armadura_Numero += 1
                        _Armadura_As_cm2 += area
                        With _Armaduras(_Armadura_Numero)
                            .Diametro = Radio_cm * 2
                            .Diametro_mm = Radio * 20
                            .As_cm2 = area
                            .DistFibraSup_m = ColVertices.Item(I).V * Coef_m - Seccion_Ymin_m
                            .SepVerticalG_m = ColVertices.Item(I).U * Coef_m - Seccion_XG_m
                            .U = ColVertices.Item(I).U
                            .V = ColVertices.Item(I).V
                            .uc = ColVertices.Item(I).uc
                            .vc = ColVertices.Item(I).vc
                            .TipoDef = TipoDefArmado.Contorno
                        End With
                    End If
                Next
            End If

            ' Starts at 0, so bars above the minimum fibre (negative distances) never lower it
            ' below 0.
            _Armadura_CantoUtil_m = 0
            Dim K As Integer
            For K = 1 To _Armadura_Numero
                If _Armaduras(K).DistFibraSup_m > _Armadura_CantoUtil_m Then _Armadura_CantoUtil_m = _Armaduras(K).DistFibraSup_m
            Next

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Computes modular ratios of the contour (Armadura False) or of its bars (Armadura True)
    ''' against EHomogeneizacion_Nmm2. For concrete or passive steel under a norm other than ACI318,
    ''' the long-term ratios divide the modulus by 1 + Hormigon.J1 and 1 + Hormigon.J2: Eh 30000,
    ''' reference 30000 and J1 = 2 give n0 = 1 and n1 = 1/3. Other material types use n0 for all
    ''' three.
    ''' </summary>
    Private Function CalcularN(EHomogeneizacion_Nmm2 As Double, Optional ByVal Armadura As Boolean = False) As Boolean
        Try
            ' A zero reference or a missing material means no homogenisation: all three ratios are
            ' 1, and the bar branch is not reached.
            If EHomogeneizacion_Nmm2 = 0 OrElse _Material Is Nothing Then
                ' Se supone que se homogeneiza al hormigón
                _n0 = 1
                _n1 = 1
                _n2 = 1
            Else
                Dim Eh As Double
                If Armadura = False Then
                    Eh = _Material.E_Nmm2
                    If Not _MaterialDescontar Is Nothing Then Eh -= _MaterialDescontar.E_Nmm2
                    _n0 = Eh / EHomogeneizacion_Nmm2
                    Select Case _Material.Tipo
                        Case CMaterial.TipoMaterial.Hormigon, CMaterial.TipoMaterial.Acero_pasivo
                            Select Case _Material.Norma
                                Case CMaterial.Normativas.ACI318
                                    _n1 = Eh / EHomogeneizacion_Nmm2
                                    _n2 = Eh / EHomogeneizacion_Nmm2
                                Case Else
                                    If Material.Hormigon Is Nothing Then
                                        ' Without the concrete definition only a message is shown,
                                        ' and _n1 and _n2 keep whatever the previous call left.
                                        MsgBox("El material no tiene la definición del hormigón EHE")
                                    Else
                                        Dim E_J1 As Double = Eh / (1 + _Material.Hormigon.J1)
                                        Dim E_J2 As Double = Eh / (1 + _Material.Hormigon.J2)
                                        _n1 = E_J1 / EHomogeneizacion_Nmm2
                                        _n2 = E_J2 / EHomogeneizacion_Nmm2
                                    End If
                            End Select
                        Case Else
                            _n1 = _n0
                            _n2 = _n0
                    End Select
                Else
                    ' Armadura
                    If _Material.Tipo = CMaterial.TipoMaterial.Acero_pasivo Then
                        ' n para el acero según la tensión. Se supone que la tensión será la del hormigón, por lo tanto el valor del módulo elástico a descontar tiene que ser el del hormigón en el momento de la aplicación de la carga, 
                        ' por ello 1.- se descuenta el hormigón cogiendo como módulo elástico el correspondiente a la fecha de aplicación de la carga cuando el modulo no se evalua a partir de las ecuaciones según el tiempo,
                        ' 2.- se aplica la n de la fecha de la aplicación de la carga al área del acero 

                        Dim EhHormigon As Double
                        ' Only passive steel gets bar ratios here; for any other material the
                        ' ratios from the preceding contour call remain.
                        Select Case _Material.Norma
                            Case CMaterial.Normativas.ACI318
                                EhHormigon = _Material.HormigonAci.E_Nmm2
                            Case Else
                                EhHormigon = _Material.Hormigon.E_Nmm2
                        End Select
                        ' Example: material E 30000, concrete E 30000 and Es 200000 give Eh
                        ' 200000; a concrete MaterialDescontar of 30000 leaves 170000, and with a
                        ' reference of 30000 n0 ≈ 5.67, used for all three ratios.
                        Eh = _Material.E_Nmm2 / EhHormigon * CType(_Material.AceroPasivo, EHE08.Acero).Es_Nmm2  'Este es el módulo elástico del acero homogeneizado al hormigón con el método de la sección reducida, que se usa en resistencia de materiales. Este módulo determina el área mecánica a descontar
                        If Not _MaterialDescontar Is Nothing Then
                            If _MaterialDescontar.Tipo = CMaterial.TipoMaterial.Acero_pasivo Or _MaterialDescontar.Tipo = CMaterial.TipoMaterial.Hormigon Then
                                Eh -= _MaterialDescontar.E_Nmm2
                            End If
                        End If
                        _n0 = Eh / EHomogeneizacion_Nmm2
                        _n1 = _n0
                        _n2 = _n0
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Removes any vertex identical in U, V and radio to the one before it, walking backwards so
    ''' removals don't shift vertices still to be checked. Comparisons are exact and the last vertex
    ''' is not compared with the first. Because radio is compared, a ring-closing vertex (radio 1)
    ''' is not merged with a vertex of radio 0, so ring boundaries survive.
    ''' </summary>
    Public Function BorrarVerticesConsecutivosIguales() As Boolean
        Try
            Dim Ult As Integer = ColVertices.Count
            Dim I As Integer
            For I = Ult To 2 Step -1
                If ColVertices.Item(I).U = ColVertices.Item(I - 1).U Then
                    If ColVertices.Item(I).V = ColVertices.Item(I - 1).V Then
                        If ColVertices.Item(I).radio = ColVertices.Item(I - 1).radio Then
                            ColVertices.Remove(I)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Local-to-global conversion through the contour's system; Calc_Xc and Calc_Yc are the
    ''' inverse, used wherever a point found in global coordinates must be stored as a vertex's
    ''' local coordinates.
    ''' </summary>
    Public Function Calc_X(ByVal Xc As Double, ByVal Yc As Double) As Double
        Return _sistema.calcular_X(Xc, Yc)
    End Function
    Public Function Calc_Y(ByVal Xc As Double, ByVal Yc As Double) As Double
        Return _sistema.calcular_Y(Xc, Yc)
    End Function
    Public Function Calc_Xc(ByVal X As Double, ByVal Y As Double) As Double
        Return _sistema.calculoInverso_x(X, Y)
    End Function
    Public Function Calc_Yc(ByVal X As Double, ByVal Y As Double) As Double
        Return _sistema.calculoInverso_y(X, Y)
    End Function
    ''' <summary>
    ''' Divide el tramo indicado en dos tramos, en el que se supone el punto Xc,Yc coincida con el valor indicado por los parámetros Xc,Yc del método
    ''' </summary>
    ''' <param name="Tramo"></param>
    ''' <param name="Xc">Coordenada X local del vértice a añadir</param>
    ''' <param name="Yc">Coordenada Y local del vértice a añadir</param>
    ''' <param name="Cerrar">Si se debe indicar que el último vertice forma parte de un tramo cerrado</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DividirTramo(ByVal Tramo As Integer, ByVal Xc As Double, ByVal Yc As Double, Optional Cerrar As Boolean = False) As Boolean
        Dim d_cerrado As Integer
        Try

            If Circular Then Return Nothing

            Me.ColVertices.Nuevo(0, 0, 0, _sistema, "")
            Dim Ult As Integer = Me.ColVertices.Count
            For I As Integer = Ult To Tramo + 2 Step -1
                Me.ColVertices.Item(I).asignarCoordenadas(Me.ColVertices.Item(I - 1).uc, Me.ColVertices.Item(I - 1).vc, Me.ColVertices.Item(I - 1).radio, sistema)
            Next
            d_cerrado = 0
            If Cerrar Then
                d_cerrado = 1
            Else
                d_cerrado = 0
            End If
            Me.ColVertices.Item(Tramo + 1).asignarCoordenadas(Xc, Yc, d_cerrado, _sistema)

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function VerticeGlobales(ByVal I As Integer, ByVal X As Double, ByVal Y As Double) As Boolean
        Dim xl, yl As Double
        Try
            xl = Calc_Xc(X, Y)
            yl = Calc_Yc(X, Y)
            Me.ColVertices.Item(I).asignarCoordenadas(xl, yl, Me.ColVertices.Item(I).radio, _sistema)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Pone el vértice a las coordenadas límite que se pasan como parámetro
    ''' </summary>
    ''' <param name="Umax"></param>
    ''' <param name="Umin"></param>
    ''' <param name="Vmax"></param>
    ''' <param name="Vmin"></param>
    ''' <param name="UnirConAnterior"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LimitarCoordenadas(Optional ByVal Umax As Double = 999999, Optional Umin As Double = -999999, Optional Vmax As Double = 999999, Optional Vmin As Double = -999999, Optional ByVal UnirConAnterior As Boolean = False) As Boolean
        Try

            If Circular Then Return Nothing

            Dim I As Integer
            For I = 1 To ColVertices.Count
                With ColVertices.Item(I)
                    Dim vant, vsig As Integer ' índices de los vértices anteior y siguiente
                    vant = 0
                    vsig = 0
                    Dim Ua, Ub, Va, Vb As Double ' Valores de u o v de los vértices anterior y siguiente, según sea Umax, Umin, Vmin, Vmax
                    Ua = 0
                    Ub = 0
                    Va = 0
                    Vb = 0
                    ' Neighbours are looked up only when collapsing is allowed; otherwise vant and
                    ' vsig stay 0 and the collapse tests never pass.
                    If UnirConAnterior Then
                        vant = DimeVerticeAnterior(I)
                        vsig = DimeVerticeSiguiente(I)
                        Ua = ColVertices.Item(vant).U ' Para saber si los vértices anterior y siguiente están dentro del intervalo (Umin, Umax) o        
                        Ub = ColVertices.Item(vsig).U ' estan ambos fuera del mismo
                        Va = ColVertices.Item(vant).V ' Para saber si los vértices anterior y siguiente están dentro del intervalo (Vmin, Vmax) o 
                        Vb = ColVertices.Item(vsig).V ' estan ambos fuera del mismo límite 
                    End If
                    Dim unir As Boolean = False
                    Dim UnirConSiguiente As Boolean = False

                    ' Clamp example: a vertex at global (12, 3) with Umax 10 moves to global (10,
                    ' 3), converted back to local coordinates before storing. If both neighbours
                    ' are at or past Umax, the one with the smaller U is copied instead, the
                    ' previous one on a tie.
                    If Umax < 999999 And .U > Umax Then
                        If vant > 0 And vsig > 0 AndAlso ((Math.Abs(Ua - Umax) < 0.00001 Or Ua > Umax) And (Math.Abs(Ub - Umax) < 0.00001 Or Ub > Umax)) Then
                            If Ua <= Ub Then
                                unir = True
                            Else
                                UnirConSiguiente = True
                            End If
                        Else
                            .asignarCoordenadas(Calc_Xc(Umax, .V), Calc_Yc(Umax, .V), .radio, _sistema)
                        End If
                    End If
                    ' Mirror of the Umax case: among neighbours both at or below Umin, the one
                    ' with the larger U is copied, the previous one on a tie.
                    If Umin > -999999 And .U < Umin Then
                        If vant > 0 And vsig > 0 AndAlso ((Math.Abs(Ua - Umin) < 0.00001 Or Ua < Umin) And (Math.Abs(Ub - Umin) < 0.00001 Or Ub < Umin)) Then
                            If Ua >= Ub Then
                                unir = True
                            Else
                                UnirConSiguiente = True
                            End If
                        Else
                            .asignarCoordenadas(Calc_Xc(Umin, .V), Calc_Yc(Umin, .V), .radio, _sistema)
                        End If
                    End If
                    ' Same rules along V: the neighbour with the smaller V is chosen for Vmax, the
                    ' one with the larger V for Vmin.
                    If Vmax < 999999 And .V > Vmax Then
                        If vant > 0 And vsig > 0 AndAlso ((Math.Abs(Va - Vmax) < 0.00001 Or Va > Vmax) And (Math.Abs(Vb - Vmax) < 0.00001 Or Vb > Vmax)) Then
                            If Va <= Vb Then
                                unir = True
                            Else
                                UnirConSiguiente = True
                            End If
                        Else
                            .asignarCoordenadas(Calc_Xc(.U, Vmax), Calc_Yc(.U, Vmax), .radio, _sistema)
                        End If
                    End If
                    If Vmin > -999999 And .V < Vmin Then
                        If vant > 0 And vsig > 0 AndAlso ((Math.Abs(Va - Vmin) < 0.00001 Or Va < Vmin) And (Math.Abs(Vb - Vmin) < 0.00001 Or Vb < Vmin)) Then
                            If Va >= Vb Then
                                unir = True
                            Else
                                UnirConSiguiente = True
                            End If
                        Else
                            .asignarCoordenadas(Calc_Xc(.U, Vmin), Calc_Yc(.U, Vmin), .radio, _sistema)
                        End If
                    End If
                    ' A collapse overrides any clamping done above in this pass, since it copies
                    ' the neighbour's local coordinates wholesale.
                    If unir Then
                        .asignarCoordenadas(ColVertices.Item(vant).uc, ColVertices.Item(vant).vc, .radio, _sistema)
                    ElseIf UnirConSiguiente Then
                        .asignarCoordenadas(ColVertices.Item(vsig).uc, ColVertices.Item(vsig).vc, .radio, _sistema)
                    End If
                End With
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Convierte un contorno circular en uno por coordenadas: cada círculo (vértice con radio)
    ''' pasa a un polígono de NumPuntos lados, antihorario si el radio es positivo y horario si
    ''' es negativo (hueco). El último vértice de cada anillo salvo el último lleva radio 1, que
    ''' separa los subcontornos como en el cajón.
    ''' </summary>
    Public Function ConvertirEnPoligono(NumPuntos As Integer) As Boolean
        ' AsignarVertices runs first so Circular matches the current TipoContorno, and perimetral
        ' bars become coordinate bars before the circles are discarded, since their positions
        ' depend on the circle radii. With NumPuntos 4, a circle at (0, 0) of radius 2 gives (2,
        ' 0), (0, 2), (-2, 0), (0, -2); radius -2 gives the same points ordered (2, 0), (0, -2),
        ' (-2, 0), (0, 2).
        Try
            AsignarVertices()
            If Not Circular Then Return False
            PasarArmaduraPerimetralACoordenadas()
            ' Centres and radii are copied out because the vertex list is cleared before the
            ' polygons are built; circles of radius 0 are dropped.
            Dim Circulos As New List(Of Double())
            For I As Integer = 1 To ColVertices.Count
                With ColVertices.Item(I)
                    If .radio <> 0 Then Circulos.Add(New Double() {.uc, .vc, .radio})
                End With
            Next
            ColVertices.Clear()
            For K As Integer = 0 To Circulos.Count - 1
                Dim R As Double = Circulos(K)(2)
                For P As Integer = 0 To NumPuntos - 1
                    Dim Ang As Double = 2 * Math.PI * P / NumPuntos
                    If R < 0 Then Ang = -Ang
                    ' Radio 1 on the last point of every ring except the last marks the ring's
                    ' end, the separator the parametric multi-ring shapes also use.
                    Dim Separador As Double = If(P = NumPuntos - 1 And K < Circulos.Count - 1, 1, 0)
                    ColVertices.Add(New __Vertice(Circulos(K)(0) + Math.Abs(R) * Math.Cos(Ang), Circulos(K)(1) + Math.Abs(R) * Math.Sin(Ang), Separador, _sistema))
                Next
            Next
            ' Switching to PorCoordenadas makes AsignarVertices keep these vertices instead of
            ' regenerating them from D().
            Circular = False
            TipoContorno = TiposContorno.PorCoordenadas
            AsignarVertices()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Moves perimetral bars into ColArmaduras as coordinate bars, passing their global coordinates
    ''' and the area of the perimetral diameter in cm² (16 mm → radius 0.8 cm → 2.01 cm²), and
    ''' clears HayArmadoPerimetral so they are not generated a second time. Without perimetral bars
    ''' it does nothing.
    ''' </summary>
    Public Function PasarArmaduraPerimetralACoordenadas() As Boolean
        If HayArmadoPerimetral Then
            HayArmadoPorCoordenadas = True
            Dim Radio As Double = ArmaduraPerimetralDiametro_mm / 10 / 2
            Dim areaR As Double = Math.PI * (Radio) ^ 2
            Dim coord() As PointF = DimeCoordenadasArmaduraPerimetral(_UdLongitud, False)
            Dim I As Integer
            For I = 1 To coord.GetUpperBound(0)
                Dim ListaAuxArmado As New CArmado(coord(I).X, coord(I).Y, areaR, Nothing)
                ColArmaduras.Add(ListaAuxArmado, Nothing, Nothing, Nothing)
            Next
            HayArmadoPerimetral = False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Cuts the polygon to a box given in global coordinates: for each active limit, vertices are
    ''' inserted where edges cross the limit line, vertices outside are clamped or collapsed onto
    ''' neighbours, and consecutive duplicates are removed. The whole sequence runs exactly twice.
    ''' Perimetral bars become coordinate bars first so their positions don't depend on the changed
    ''' outline. Circular contours are left untouched.
    ''' </summary>
    Public Function RecortarContorno(Optional ByVal Umax As Double = 999999, Optional Umin As Double = -999999, Optional Vmax As Double = 999999, Optional Vmin As Double = -999999) As Boolean
        Try

            If Circular Then Return Nothing

            PasarArmaduraPerimetralACoordenadas()
            Dim I As Integer = 0
            Do
                ' EsCanto True makes CrearVerticesDadaCoordenada test the U coordinate, so the U
                ' limits pass True and the V limits False.
                If Umax < 999999 Then CrearVerticesDadaCoordenada(Umax, True)
                If Umin > -999999 Then CrearVerticesDadaCoordenada(Umin, True)
                If Vmax < 999999 Then CrearVerticesDadaCoordenada(Vmax, False)
                If Vmin > -999999 Then CrearVerticesDadaCoordenada(Vmin, False)
                LimitarCoordenadas(Umax, Umin, Vmax, Vmin, True)
                BorrarVerticesConsecutivosIguales()
                I += 1
            Loop Until I > 1
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' En el caso de que de que esté en la dirección del segmento, se devuelve un punto medio del segmento y el vértice final
    ''' </summary>
    ''' <param name="X"></param>
    ''' <param name="Y"></param>
    ''' <param name="DistanciaMaxima"></param>
    ''' <param name="RespXmedio"></param>
    ''' <param name="RespYmedio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EstoyEnMitadDeTramo(ByVal X As Single, ByVal Y As Single, ByVal Vista As EVROLIN.Dibujo.__Vista, Optional ByVal DistanciaMaxima As Double = 5, Optional ByRef RespXmedio As Double = 0, Optional ByRef RespYmedio As Double = 0) As Integer
        Try

            If Circular Then Return Nothing

            Dim Vi As Integer = 1
            Dim I As Integer
            For I = 1 To ColVertices.Count
                Dim u1, v1, r1, u2, v2 As Double
                u1 = ColVertices.Item(I).uc
                v1 = ColVertices.Item(I).vc
                r1 = ColVertices.Item(I).radio
                ' Vi tracks the first vertex of the current ring and moves past each closing
                ' vertex.
                If I = ColVertices.Count Or r1 = 1 Then
                    u2 = ColVertices.Item(Vi).uc
                    v2 = ColVertices.Item(Vi).vc
                    Vi = I + 1
                Else
                    u2 = ColVertices.Item(I + 1).uc
                    v2 = ColVertices.Item(I + 1).vc
                End If
                Dim xmed As Double = (u1 + u2) / 2
                Dim ymed As Double = (v1 + v2) / 2
                If Vista.PunteroSobrePunto(New PointF(X, Y), New PointF(xmed, ymed), DistanciaMaxima) Then
                    RespXmedio = xmed
                    RespYmedio = ymed
                    Return I
                End If
            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Returns the first vertex whose local (ReferenciaEjesContorno) or global position lies within
    ''' DistanciaMaxima of the pointer as judged by the view, or 0 when none does.
    ''' </summary>
    Public Function DimeVerticeEnCoordenadas(ByVal ReferenciaEjesContorno As Boolean, ByVal X As Single, ByVal Y As Single, ByVal Vista As EVROLIN.Dibujo.__Vista, Optional ByVal DistanciaMaxima As Double = 5) As Integer
        Try
            Dim I As Integer
            For I = 1 To ColVertices.Count
                Dim x1, y1 As Double
                If ReferenciaEjesContorno Then
                    x1 = ColVertices.Item(I).uc
                    y1 = ColVertices.Item(I).vc
                Else
                    x1 = ColVertices.Item(I).U()
                    y1 = ColVertices.Item(I).V()
                End If
                If Vista.PunteroSobrePunto(New PointF(X, Y), New PointF(x1, y1), DistanciaMaxima) Then
                    Return I
                End If
            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Creates a default plan view when none is given, fits the contour into the surface unless
    ''' NoCentrar, then draws with Borrar set, so the surface is cleared to white first. The view
    ''' used comes back through RespVista.
    ''' </summary>
    Public Function Dibuja(ByRef Superficie As Graphics, ByVal RespectoEjesContorno As Boolean, Optional ByVal Rellenar As Boolean = False, Optional ByVal Ejes As Boolean = False, Optional ByVal BordeNegrita As Boolean = False, Optional ByVal PonerCdg As Boolean = False, Optional ByRef RespVista As EVROLIN.Dibujo.__Vista = Nothing, Optional ByVal NoCentrar As Boolean = False, Optional ByVal NumerarVertices As Boolean = False) As Boolean
        Try
            If RespVista Is Nothing Then RespVista = New EVROLIN.Dibujo.__Vista("Defecto", EVROLIN.Dibujo.__Vista.TiposVista.Planta, 0, 0)
            If Not NoCentrar Then Me.Centrar(Superficie, RespectoEjesContorno, RespVista)
            Return Dibuja(Superficie, RespectoEjesContorno, RespVista, Rellenar, Ejes, BordeNegrita, PonerCdg, True, Nothing, NumerarVertices)
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
    End Function
    ''' <summary>
    ''' Same as above but fits into an explicit width and height instead of the surface's visible
    ''' clip, always with a fresh view.
    ''' </summary>
    Public Function Dibuja(ByRef Superficie As Graphics, ByVal RespectoEjesContorno As Boolean, ByVal Ancho As Single, ByVal Alto As Single, Optional ByVal Rellenar As Boolean = False, Optional ByVal Ejes As Boolean = False, Optional ByVal BordeNegrita As Boolean = False, Optional ByVal PonerCdg As Boolean = False, Optional ByVal NumerarVertices As Boolean = False) As Boolean
        Try
            Dim RespVista As New EVROLIN.Dibujo.__Vista("DEfecto", EVROLIN.Dibujo.__Vista.TiposVista.Planta, 0, 0)
            Me.Centrar(Ancho, Alto, RespectoEjesContorno, RespVista)
            Return Dibuja(Superficie, RespectoEjesContorno, RespVista, Rellenar, Ejes, BordeNegrita, PonerCdg, True, Nothing, NumerarVertices)
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
    End Function
    ''' <summary>
    ''' Fits using the width and height of the surface's visible clip bounds.
    ''' </summary>
    Public Function Centrar(ByVal Superficie As Graphics, ByVal RespectoEjesContorno As Boolean, ByRef Vista As EVROLIN.Dibujo.__Vista) As Boolean
        Try
            Return Centrar(Superficie.VisibleClipBounds.Width, Superficie.VisibleClipBounds.Height, RespectoEjesContorno, Vista)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Builds the contour's bounding box in local or global coordinates and asks the view to map it
    ''' into a rectangle of the picture size; when Vista is Nothing a default view is created and,
    ''' being ByRef, returned to the caller.
    ''' </summary>
    Public Function Centrar(ByVal AnchoPict As Single, ByVal AltoPict As Single, ByVal RespectoEjesContorno As Boolean, ByRef Vista As EVROLIN.Dibujo.__Vista) As Boolean
        Dim Xmax, Xmin, Ymax, Ymin As Double
        Try
            If RespectoEjesContorno Then
                Me.Limites_c(Xmax, Xmin, Ymax, Ymin)
            Else
                Me.Limites(Xmax, Xmin, Ymax, Ymin)
            End If
            Dim RectPict As RectangleF = New RectangleF(0, 0, AnchoPict, AltoPict)
            Dim RectContorno As RectangleF = New RectangleF(Xmin, Ymin, (Xmax - Xmin), (Ymax - Ymin))
            If Vista Is Nothing Then Vista = New EVROLIN.Dibujo.__Vista("Defecto", EVROLIN.Dibujo.__Vista.TiposVista.Planta, 0, 0)
            Return Vista.Centrar(RectPict, RectContorno, False, 20, False, False)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Returns perimetral bar positions with valid points from index 1, offset inward from the
    ''' outline by the cover converted to Seccion_UdLon. Polygon: each edge from a vertex to the
    ''' next ring vertex runs between the two cover-offset corner points and is split into
    ''' numeroRedondosArmadoPerimetral - 1 equal steps; points 2 to n are emitted, so the start
    ''' corner comes from the previous edge. With 3 bars per vertex on a square, each edge yields
    ''' its midpoint and its end corner. Returns Nothing after an error.
    ''' </summary>
    Public Function DimeCoordenadasArmaduraPerimetral(ByVal Seccion_UdLon As String, ByVal RespectoEjesContorno As Boolean) As PointF()
        Try

            Dim Recubrimiento As Double = 0
            Dim ArmadoContador As Integer = 0
            Dim NumVertices As Integer = Me.ColVertices.Count

            ' Starting capacity of five points per vertex; it grows in steps of 20 when exceeded
            ' and is trimmed to the exact count at the end.
            Dim ArmadoPtos((NumVertices * 5)) As PointF
            If NumVertices > 0 Then _
                Recubrimiento = CDbl(EHE08.CalculaUnidades(TiposUnidades.Longitud, ArmaduraPerimetralRecubrimientoMecanico_cm, "cm", Seccion_UdLon))
            Dim I As Integer
            For I = 1 To NumVertices
                Select Case Me.Circular
                    Case False
                        Dim VerticeIni As Integer = I
                        Dim VerticeFin As Integer = DimeVerticeSiguiente(I)
                        Dim PtoIni As PointF = CoordenadasRedondo(VerticeIni, Recubrimiento, RespectoEjesContorno)
                        Dim PtoFin As PointF = CoordenadasRedondo(VerticeFin, Recubrimiento, RespectoEjesContorno)
                        ' With fewer than two bars on a vertex the divisor is 0 or negative, but
                        ' the loop from 2 never runs, so that edge adds no points.
                        Dim IncU As Double = (PtoFin.X - PtoIni.X) / (Me.ColVertices.Item(I).numeroRedondosArmadoPerimetral - 1)
                        Dim IncV As Double = (PtoFin.Y - PtoIni.Y) / (Me.ColVertices.Item(I).numeroRedondosArmadoPerimetral - 1)
                        Dim Redondo As Integer
                        For Redondo = 2 To Me.ColVertices.Item(I).numeroRedondosArmadoPerimetral
                            ArmadoContador += 1
                            If ArmadoContador > ArmadoPtos.GetUpperBound(0) Then
                                ReDim Preserve ArmadoPtos(ArmadoContador + 20)
                            End If
                            ArmadoPtos(ArmadoContador).X = PtoIni.X + IncU * (Redondo - 1)
                            ArmadoPtos(ArmadoContador).Y = PtoIni.Y + IncV * (Redondo - 1)
                        Next
                    Case True

                        ' Circular: n bars evenly spaced on a circle of radius |radio - cover|
                        ' around the centre, starting at angle 0 and turning the other way because
                        ' y is subtracted. Radius 0.3, cover 0.04 and 4 bars give offsets (0.26,
                        ' 0), (0, -0.26), (-0.26, 0), (0, 0.26). For a negative radius the
                        ' magnitude is |radio| + cover, which places the bars outside the hole.
                        Dim RecubrimientoCirc As Double = Recubrimiento
                        If Me.SignoCambiado(Seccion_UdLon) Then RecubrimientoCirc = -Recubrimiento
                        Dim NumRedondos As Integer
                        NumRedondos = Me.ColVertices.Item(I).numeroRedondosArmadoPerimetral
                        Dim RecoNe As Double
                        RecoNe = Me.ColVertices.Item(I).radio - RecubrimientoCirc
                        Dim Ue As Double = Me.ColVertices.Item(I).U
                        Dim Ve As Double = Me.ColVertices.Item(I).V
                        If RespectoEjesContorno Then
                            Ue = Me.ColVertices.Item(I).uc
                            Ve = Me.ColVertices.Item(I).vc
                        End If
                        If RecoNe < 0 Then
                            RecoNe = -RecoNe
                        End If
                        Dim Pas As Double
                        Pas = 2 * Math.PI / NumRedondos
                        Dim angulo As Double
                        angulo = 0
                        Dim x, y As Double
                        Dim contador As Integer
                        For contador = 1 To NumRedondos
                            x = RecoNe * Math.Cos(angulo)
                            y = RecoNe * Math.Sin(angulo)
                            ArmadoContador += 1
                            If ArmadoContador > ArmadoPtos.GetUpperBound(0) Then
                                ReDim Preserve ArmadoPtos(ArmadoContador + 20)
                            End If
                            ArmadoPtos(ArmadoContador).X = Ue + x
                            ArmadoPtos(ArmadoContador).Y = Ve - y
                            angulo += Pas
                        Next
                End Select
            Next
            ReDim Preserve ArmadoPtos(ArmadoContador)

            Return ArmadoPtos

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Draws with GDI+ using the view's origin and X scale: polygon rings as filled and outlined
    ''' polygons, circles as ellipses, then optionally the centroid cross, the local u and v axes
    ''' and the bars. Ring fill colour comes from the ring areas of the last CalcularPropiedades, so
    ''' filling relies on a prior polygon calculation. The pen is ByRef: when Nothing a black pen is
    ''' created, and its width and colour stay modified for the caller. Errors are swallowed and the
    ''' font is always disposed.
    ''' </summary>
    Public Function Dibuja(ByRef Superficie As Graphics, ByVal RespectoEjesContorno As Boolean, ByVal Vista As EVROLIN.Dibujo.__Vista, Optional ByVal Rellenar As Boolean = False, Optional ByVal VerEjesContorno As Boolean = False, Optional ByVal BordeNegrita As Boolean = False, Optional ByVal PonerCdg As Boolean = False, Optional ByVal Borrar As Boolean = False, Optional ByRef Pluma As Pen = Nothing, Optional ByVal NumerarVertices As Boolean = False) As Boolean
        Const TamanoFuente As Single = 8
        Dim Fuente As Font
        Try
            If Borrar Then Superficie.Clear(Color.White)

            If Pluma Is Nothing Then Pluma = New Pen(Color.Black)
            If BordeNegrita Then
                ' Width 0 draws the thinnest possible line; 2 is the bold outline.
                Pluma.Width = 2
            Else
                Pluma.Width = 0
            End If
            Fuente = Nothing
            ' The font is only created when vertex numbers, the centroid label or the axes are
            ' drawn, the only places that use it.
            If NumerarVertices Or PonerCdg Or VerEjesContorno Then Fuente = New Font("Courier New", TamanoFuente)

            Dim xo As Single = Vista.XsOrigen
            Dim yo As Single = Vista.YsOrigen
            Dim CoefEsc As Single = Vista.EscalaX
            Dim Screen1 As New PointF(xo, yo)

            Select Case Circular
                Case False
                    Dim NumSubContornos As Integer = 0
                    Dim Ult As Integer = Me.ColVertices.Count
                    If Ult > 0 Then

                        Dim Inicio As Integer = 1

                        ' Each pass counts vertices from Inicio up to and including the next
                        ' radio-1 vertex (or the end), draws them as one polygon and moves Inicio
                        ' past that ring.
                        Do While Inicio < Ult
                            Dim NumTramosSubContornos As Integer = 0
                            Dim I As Integer

                            For I = Inicio To Ult
                                NumTramosSubContornos += 1
                                If Me.ColVertices.Item(I).radio = 1 Then Exit For
                            Next
                            NumSubContornos += 1
                            Dim Coordenadas(NumTramosSubContornos - 1) As PointF
                            Dim P As Integer
                            For P = 1 To NumTramosSubContornos
                                If RespectoEjesContorno Then
                                    Coordenadas(P - 1) = ClSeccion.CoordenadasDibujo(Screen1, CoefEsc, Me.ColVertices.Item(Inicio + P - 1).punto_c)
                                Else
                                    Coordenadas(P - 1) = ClSeccion.CoordenadasDibujo(Screen1, CoefEsc, Me.ColVertices.Item(Inicio + P - 1).punto)
                                End If
                                If NumerarVertices Then Superficie.DrawString(Format(Inicio + P - 1, ""), Fuente, Brushes.Blue, Coordenadas(P - 1).X, Coordenadas(P - 1).Y)
                            Next
                            Inicio += NumTramosSubContornos
                            If Rellenar Then
                                Dim Br As Brush
                                ' Rings with a positive stored area get the material colour, or
                                ' translucent light gray without a material; zero or negative ones
                                ' are holes filled white. Only the brush created here is disposed,
                                ' never the shared white one.
                                Dim Area As Double = AreaSubContorno(NumSubContornos)
                                If Area > 0 Then
                                    Dim ColorFondo As Color
                                    If _Material Is Nothing Then
                                        ColorFondo = Color.FromArgb(100, Color.LightGray)
                                    Else
                                        ColorFondo = Me._Material.ColorRelleno
                                    End If
                                    Br = New SolidBrush(ColorFondo)
                                Else
                                    Br = Brushes.White
                                End If
                                Superficie.FillPolygon(Br, Coordenadas)
                                If Area > 0 Then Br.Dispose()
                            End If
                            ' A one-point ring is not outlined, since a polygon outline needs at
                            ' least two points.
                            If Coordenadas.Length > 1 Then Superficie.DrawPolygon(Pluma, Coordenadas)
                        Loop
                    End If
                Case True

                    ' Circular: each vertex is a circle of radio scaled to screen; a negative
                    ' radius is a hole filled white, and a changed sign inverts that choice so the
                    ' fill matches the sign-normalised areas.
                    Dim xc, yc As Single
                    For I As Integer = 1 To Me.ColVertices.Count
                        Dim Radio As Single = Me.ColVertices.Item(I).radio * CoefEsc
                        Dim diam As Single = 2 * Radio
                        If RespectoEjesContorno Then
                            ClSeccion.CoordenadasDibujo(Vista, Me.ColVertices.Item(I).uc, Me.ColVertices.Item(I).vc, xc, yc)
                        Else
                            ClSeccion.CoordenadasDibujo(Vista, Me.ColVertices.Item(I).U, Me.ColVertices.Item(I).V, xc, yc)
                        End If
                        If Rellenar Then
                            Dim Br As Brush
                            Dim negativo As Boolean = False
                            If Radio < 0 Then negativo = True
                            If _SignoCambiado Then negativo = Not negativo
                            If negativo Then
                                Br = Brushes.White
                            Else
                                Dim ColorFondo As Color
                                If _Material Is Nothing Then
                                    ColorFondo = Color.FromArgb(100, Color.LightGray)
                                Else
                                    ColorFondo = Me._Material.ColorRelleno
                                End If
                                Br = New SolidBrush(ColorFondo)
                            End If
                            Superficie.FillEllipse(Br, xc - Radio, yc - Radio, diam, diam)
                            If Not negativo Then Br.Dispose()
                        End If
                        Superficie.DrawEllipse(Pluma, xc - Radio, yc - Radio, diam, diam)
                    Next
            End Select
            ' Width back to 1 for the centroid and bar markers; after the centroid cross the pen
            ' turns dark green, which the bar outlines then use.
            Pluma.Width = 1
            ' The cross uses the centroid stored by the last CalcularPropiedades for the chosen
            ' axes, so it is only meaningful after a calculation with the same
            ' RespectoEjesContorno.
            If PonerCdg Then
                Dim TamCruz As Single = 8
                Dim xg, yg As Single
                If RespectoEjesContorno Then
                    ClSeccion.CoordenadasDibujo(Vista, mvarXGc, mvarYGc, xg, yg)
                Else
                    ClSeccion.CoordenadasDibujo(Vista, mvarXG, mvarYG, xg, yg)
                End If
                Superficie.DrawLine(Pluma, xg, yg - TamCruz / 2, xg, yg + TamCruz / 2)
                Superficie.DrawLine(Pluma, xg - TamCruz / 2, yg, xg + TamCruz / 2, yg)
                EVROLIN.Dibujo.DibujaTexto(Superficie, Brushes.Black, Fuente, "g", xg, yg)
                Pluma.Color = Color.DarkGreen
            End If
            If VerEjesContorno And RespectoEjesContorno Then
                Dim TamanoFlecha As Single = 6
                Dim Plx As Pen = New Pen(Color.DarkBlue, 0)
                ' Arrow length is a third of √area in model units, scaled by the view, so the axes
                ' grow with the section.
                Dim Estimacionrg As Double = (Math.Sqrt(_Area) / 3)
                EVROLIN.Dibujo.DibujaFlecha(Superficie, Plx, xo, yo, xo + Estimacionrg * Vista.EscalaX, yo, TamanoFlecha, "u", Fuente)
                EVROLIN.Dibujo.DibujaFlecha(Superficie, Plx, xo, yo, xo, yo + Estimacionrg * Vista.EscalaZ, TamanoFlecha, "v", Fuente)
                Plx.Dispose()
            End If


            ' Only coordinate and perimetral bars are drawn here; Redondos bars (TipoDef Contorno)
            ' are the circles already drawn above. Positions are mapped directly as origin plus
            ' scale times coordinate.
            If MostrarArmado Then
                Dim I As Integer
                For I = 1 To _Armadura_Numero
                    With _Armaduras(I)
                        Select Case .TipoDef
                            Case TipoDefArmado.Coordenadas, TipoDefArmado.Perimetral
                                Dim RadioDib As Single = .Diametro / 2 * CoefEsc
                                Dim z As Double = 0
                                Dim y As Double = 0
                                If RespectoEjesContorno Then
                                    z = .uc
                                    y = .vc
                                Else
                                    z = .U
                                    y = .V
                                End If
                                EVROLIN.Dibujo.DibujaCirculo(Superficie, Pluma, xo + CoefEsc * z, yo + CoefEsc * y, RadioDib, False, Nothing)
                                EVROLIN.Dibujo.RellenaCirculo(Superficie, Brushes.DarkBlue, xo + CoefEsc * z, yo + CoefEsc * y, RadioDib)
                        End Select
                    End With

                Next
            End If
        Catch ex As Exception
        Finally
            If Fuente IsNot Nothing Then Fuente.Dispose()
        End Try
    End Function
#End Region

#Region "Seccion"

    ''' <summary>
    ''' Display name per shape type, mostly taken from resources; unknown values give an empty
    ''' string.
    ''' </summary>
    Public Shared Function DimeNombreTipoContorno(ByVal TipoDeContorno As TiposContorno) As String
        Try
            Select Case TipoDeContorno
                Case TiposContorno.SinDefinir
                    Return My.Resources.UserMsg.SinDefinir
                Case TiposContorno.I
                    Return My.Resources.UserMsg.Doble & " T"
                Case TiposContorno.T
                    Return "T"
                Case TiposContorno.T_invertida
                    Return "T " & My.Resources.UserMsg.Invertida.ToLower
                Case TiposContorno.C
                    Return "C"
                Case TiposContorno.C_doble
                    Return My.Resources.UserMsg.Doble & " C"
                Case TiposContorno.U
                    Return "U"
                Case TiposContorno.n
                    Return "U " & My.Resources.UserMsg.Invertida.ToLower
                Case TiposContorno.L
                    Return "L"
                Case TiposContorno.L_doble
                    Return My.Resources.UserMsg.Doble & " L"
                Case TiposContorno.L_invertida
                    Return "L " & My.Resources.UserMsg.Invertida.ToLower
                Case TiposContorno.L_invertida_doble
                    Return My.Resources.UserMsg.Doble & " L " & My.Resources.UserMsg.Invertida.ToLower
                Case TiposContorno.Cajon
                    Return My.Resources.UserMsg.Cajon
                Case TiposContorno.Tuberia
                    Return My.Resources.UserMsg.TuberiaCircular
                Case TiposContorno.Rectangular
                    Return "Rectangular"
                Case TiposContorno.Circular
                    Return "Circular"
                Case TiposContorno.PorCoordenadas
                    Return My.Resources.UserMsg.PorCoordenadas
                Case TiposContorno.Redondos
                    Return My.Resources.UserMsg.Armadura
                Case TiposContorno.Lamina
                    Return My.Resources.UserMsg.Lamina
                Case Else
                    Return ""
            End Select
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds a dimension label, converting to UdVisualizacion when both units are given. Most
    ''' types give "H&lt;depth&gt;B&lt;width&gt;" from CantoMax and AnchoMax, with format "0" when
    ''' both are whole: a rectangle with D(1) 50 and D(2) 30 gives "H50B30". Pipe and circle show
    ''' diameters from D(), Redondos the bar diameter in mm and the grid counts, Lamina the
    ''' thickness and unit. Reading it also refreshes the cached U and V extremes.
    ''' </summary>
    Public ReadOnly Property TextoDimension(ByVal UdSeccion As String, Optional ByVal UdVisualizacion As String = "") As String
        Get
            Dim ValorCanto, ValorAncho As Double
            Dim Formato, TextoCanto, TextoAncho As String
            If UdVisualizacion = "" Or UdSeccion = "" Then
                ValorAncho = AnchoMax()
                ValorCanto = CantoMax()
            Else
                ValorAncho = EHE08.CalculaUnidades(TiposUnidades.Longitud, AnchoMax(), UdSeccion, UdVisualizacion)
                ValorCanto = EHE08.CalculaUnidades(TiposUnidades.Longitud, CantoMax(), UdSeccion, UdVisualizacion)
            End If
            ' CInt rounds, so the difference is zero only for whole values; otherwise
            ' EHE08.DimeFormato picks a format from the smaller dimension.
            If ValorAncho - CInt(ValorAncho) = 0 And ValorCanto - CInt(ValorCanto) = 0 Then
                Formato = "0"
            Else
                Formato = EHE08.DimeFormato(Math.Min(ValorCanto, ValorAncho))
            End If
            TextoCanto = Format(ValorCanto, Formato)
            TextoAncho = Format(ValorAncho, Formato)
            Select Case TipoContorno
                Case TiposContorno.SinDefinir
                    Return ""
                Case TiposContorno.I
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.T
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.T_invertida
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.C
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.C_doble
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.U
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.n
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.L
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.L_doble
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.L_invertida
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.L_invertida_doble
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.Cajon
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.Tuberia
                    Dim DiamExt As Double = D(1)
                    Dim DiamInt As Double = D(2)
                    If UdVisualizacion <> "" And UdSeccion <> "" Then
                        DiamExt = EHE08.CalculaUnidades(TiposUnidades.Longitud, DiamExt, UdSeccion, UdVisualizacion)
                        DiamInt = EHE08.CalculaUnidades(TiposUnidades.Longitud, DiamInt, UdSeccion, UdVisualizacion)
                    End If
                    Return "Øe" & DiamExt & "-Øi" & DiamInt
                Case TiposContorno.Rectangular
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.Circular
                    Dim DiamCirc As Double = D(1)
                    If UdVisualizacion <> "" And UdSeccion <> "" Then DiamCirc = EHE08.CalculaUnidades(TiposUnidades.Longitud, DiamCirc, UdSeccion, UdVisualizacion)
                    Return "Ø" & DiamCirc.ToString()
                Case TiposContorno.PorCoordenadas
                    Return "H" & TextoCanto & "B" & TextoAncho
                Case TiposContorno.Redondos
                    ' The bar diameter is always converted from UdSeccion to mm, whatever
                    ' UdVisualizacion says; D(2) and D(3) are the grid counts rounded in
                    ' AsignarVertices.
                    Dim DiamRedondo As Double = EHE08.CalculaUnidades(TiposUnidades.Longitud, D(1), UdSeccion, "mm")
                    Return "Ø" & DiamRedondo & " mm (" & D(2).ToString() & "x" & D(3).ToString() & ")"
                Case TiposContorno.Lamina
                    Dim Espesor As Double = D(1)
                    If UdVisualizacion <> "" And UdSeccion <> "" Then Espesor = EHE08.CalculaUnidades(TiposUnidades.Longitud, Espesor, UdSeccion, UdVisualizacion)
                    Return "e " & Espesor & " " & UdVisualizacion
                Case Else
                    Return "**error**"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Tells whether the last calculation flipped signs. If nothing has been calculated yet and a
    ''' unit is given, it first runs a global-axis calculation with the stored reference modulus;
    ''' passing "" only reads the flag, as Dimension and CoordenadasRedondo do.
    ''' </summary>
    Public ReadOnly Property SignoCambiado(ByVal Seccion_UdLongitud As String) As Boolean
        Get
            If Not _Calculado And Seccion_UdLongitud <> "" Then
                CalcularPropiedades(Ehomog_Nmm2, 0, 0, False)
            End If
            Return _SignoCambiado
        End Get
    End Property

    Public ReadOnly Property Calculado() As Boolean
        Get
            Return _Calculado
        End Get
    End Property

    Public ReadOnly Property NumeroSubContornos() As Integer
        Get
            Return mvarNumeroSubContornos
        End Get
    End Property

    ''' <summary>
    ''' 1-based, valid after a polygon CalcularPropiedades; an index beyond the stored array fails.
    ''' </summary>
    Public ReadOnly Property AreaSubContorno(ByVal SubContorno As Integer) As Double
        Get
            Return mvarAreaSubContorno(SubContorno)
        End Get
    End Property

    Public ReadOnly Property NombreTipo() As String
        Get
            Return DimeNombreTipoContorno(TipoContorno)
        End Get
    End Property

    Private _Nombre As String

    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(ByVal value As String)
            _Nombre = value
        End Set
    End Property


    ''' <summary>
    ''' Area of the last CalcularPropiedades, homogenised and sign-normalised, whichever axes that
    ''' call used.
    ''' </summary>
    Public ReadOnly Property Area() As Double
        Get
            Return _Area
        End Get
    End Property

    ''' <summary>
    ''' First and second moments about the global origin's axes, valid after a calculation with
    ''' RespectoEjesContorno False.
    ''' </summary>
    Public ReadOnly Property SX() As Double
        Get
            Return _SX
        End Get
    End Property

    Public ReadOnly Property SY() As Double
        Get
            Return _SY
        End Get
    End Property

    Public ReadOnly Property IX() As Double
        Get
            Return _IX
        End Get
    End Property

    Public ReadOnly Property IY() As Double
        Get
            Return _IY
        End Get
    End Property

    ''' <summary>
    ''' Centroid coordinates from the global-axis calculation; the c variants below come from the
    ''' local-axis one.
    ''' </summary>
    Public ReadOnly Property XG() As Double
        Get
            Return mvarXG
        End Get
    End Property

    Public ReadOnly Property YG() As Double
        Get
            Return mvarYG
        End Get
    End Property

    ''' <summary>
    ''' Centroidal values from the local-axis calculation: moments have been moved to the centroid,
    ''' so SXc and SYc are near zero and IXc, IYc are centroidal inertias.
    ''' </summary>
    Public ReadOnly Property SXc() As Double
        Get
            Return _SXc
        End Get
    End Property

    Public ReadOnly Property SYc() As Double
        Get
            Return _SYc
        End Get
    End Property

    Public ReadOnly Property IXc() As Double
        Get
            Return _IXc
        End Get
    End Property

    Public ReadOnly Property IYc() As Double
        Get
            Return _IYc
        End Get
    End Property

    Public ReadOnly Property XGc() As Double
        Get
            Return mvarXGc
        End Get
    End Property

    Public ReadOnly Property YGc() As Double
        Get
            Return mvarYGc
        End Get
    End Property
    ''' <summary>
    ''' Set by AsignarVertices for every parametric type and by ConvertirEnPoligono; for
    ''' PorCoordenadas it keeps whatever was assigned. It decides whether radio is a ring separator
    ''' or a circle radius.
    ''' </summary>
    Public Property Circular As Boolean

    Private _TipoContorno As TiposContorno

    Public Property TipoContorno() As TiposContorno
        Set(ByVal value As TiposContorno)
            _TipoContorno = value
        End Set
        Get
            Return _TipoContorno
        End Get
    End Property

    ''' <summary>
    ''' Every write rebuilds the vertices, so setting several dimensions in a row regenerates the
    ''' shape each time; indices outside 0 to 6 fail.
    ''' </summary>
    Public Property D(ByVal I As Integer) As Double
        Get
            Return _D(I)
        End Get
        Set(ByVal value As Double)
            _D(I) = value
            AsignarVertices()
        End Set
    End Property

    ''' <summary>
    ''' Metre version of AnchoMax: width and extremes multiplied by Coef_m.
    ''' </summary>
    Public Function AnchoMax_m(Coef_m As Double, Optional ByRef Umax_m As Double = 0, Optional ByRef Umin_m As Double = 0) As Double
        Try
            Dim Umax As Double
            Dim Umin As Double
            Dim Ancho As Double = AnchoMax(Umax, Umin)
            Dim Ancho_m As Double = Ancho * Coef_m
            Umax_m = Umax * Coef_m
            Umin_m = Umin * Coef_m
            Return Ancho_m
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Width as the spread of global U over all vertices (± the absolute radius in circular mode)
    ''' and all coordinate bars; the first point seeds both extremes. Returns 0 for SinDefinir or
    ''' when there is no point, and then the cached extremes are left as they were.
    ''' </summary>
    Public Function AnchoMax(Optional ByRef Umax As Double = 0, Optional ByRef Umin As Double = 0) As Double
        Try
            Umax = 0
            Umin = 0
            If TipoContorno = ClContorno.TiposContorno.SinDefinir Then Return 0

            Dim Calculado As Boolean = False
            Dim I As Integer
            For I = 1 To ColVertices.Count
                Dim Vertice As __Vertice = ColVertices.Item(I)
                If Me.Circular Then
                    Dim rd As Double = Math.Abs(Vertice.radio)
                    If Calculado = False OrElse Vertice.U + rd > Umax Then Umax = Vertice.U + rd
                    If Calculado = False OrElse Vertice.U - rd < Umin Then Umin = Vertice.U - rd
                Else
                    If Calculado = False OrElse Vertice.U > Umax Then Umax = Vertice.U
                    If Calculado = False OrElse Vertice.U < Umin Then Umin = Vertice.U
                End If
                Calculado = True
            Next
            For I = 1 To ColArmaduras.Count
                Dim Armadura As CArmado = ColArmaduras.Item(I)
                If Calculado = False OrElse Armadura.U > Umax Then Umax = Armadura.U
                If Calculado = False OrElse Armadura.U < Umin Then Umin = Armadura.U
                Calculado = True
            Next
            If Calculado Then
                _UMaxCalc = Umax
                _UMinCalc = Umin
                Return Umax - Umin
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Función que calcula el Ancho de la pieza a una cierta distancia del centro de gravedad
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Ancho_m(Coef_m As Double, z_m As Double, Optional ByRef yMin_m As Double = 99999, Optional ByRef yMax_m As Double = -99999, Optional ByRef ug_Franja_m As Double = 0) As Double
        Try
            If Coef_m = 0 Then
                yMin_m = 0
                yMax_m = 0
                ug_Franja_m = 0
                Return 0
            End If
            Dim z As Double = z_m / Coef_m
            Dim Ancho As Double
            Dim yMin As Double
            Dim yMax As Double
            Dim ug_Franja As Double
            Ancho = Me.Ancho(z, yMin, yMax, ug_Franja)
            yMin_m = yMin * Coef_m
            yMax_m = yMax * Coef_m
            ug_Franja_m = ug_Franja * Coef_m
            Return Ancho * Coef_m
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Función que calcula el Ancho de la pieza a una cierta distancia del centro de gravedad
    ''' </summary>
    ''' <param name="z"></param>
    ''' <param name="yMin"></param>
    ''' <param name="yMax"></param>
    ''' <param name="ug_Franja"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Ancho(ByVal z As Double, Optional ByRef yMin As Double = 99999, Optional ByRef yMax As Double = -99999, Optional ByRef ug_Franja As Double = 0) As Double
        Return Dimension(z, False, yMin, yMax, ug_Franja)
    End Function
    ''' <summary>
    ''' Función que calcula el canto de la pieza a una cierta distancia del centro de gravedad
    ''' </summary>
    ''' <param name="y"></param>
    ''' <param name="zMin"></param>
    ''' <param name="zMax"></param>
    ''' <param name="vg_Franja"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Canto(ByVal y As Double, Optional ByRef zMin As Double = 99999, Optional ByRef zMax As Double = -99999, Optional ByRef vg_Franja As Double = 0) As Double
        Return Dimension(y, True, zMin, zMax, vg_Franja)
    End Function
    ''' <summary>
    ''' Inserts a vertex on every polygon edge crossing the line at CZ (U = CZ when EsCanto, V = CZ
    ''' otherwise) and returns how many were inserted. The loop re-reads Count, so an inserted
    ''' vertex is visited next; the JanteriorMin and JanteriorMax checks skip the edge right after a
    ''' split in the same direction, which starts on the line, so it is not split again. Circular
    ''' contours are walked but never split.
    ''' </summary>
    Private Function CrearVerticesDadaCoordenada(ByVal CZ As Double, ByVal EsCanto As Boolean) As Integer
        Dim div As Integer
        Dim div_nueva_menor, div_nueva_mayor As Boolean
        Dim jot As Integer
        Dim czo_ant As Double
        Try

            If TipoContorno = TiposContorno.SinDefinir Then Return Nothing

            Dim jmin As Integer = 1
            Dim JanteriorMin As Integer = -1
            Dim JanteriorMax As Integer = -1
            Dim masmenor, masmayor As Boolean
            Dim cedula As Integer = 0
            Dim jmayor As Integer = 0
            Do
                jot += 1

                'Calculo Cz con el tramo jot
                Dim vertice As __Vertice = Me.ColVertices.Item(jot)
                Dim xo As Double
                Dim yo As Double
                If EsCanto Then
                    xo = vertice.U
                    yo = vertice.V
                Else
                    xo = vertice.V
                    yo = vertice.U
                End If
                Dim czo As Double = 0
                Dim Dimenfr As Double = 0
                Dim empezado As Boolean = False
                Dim empz_menor As Boolean = False
                Dim empz_mayor As Boolean = False
                Select Case Me.Circular
                    Case False
                        Dim vertice_sig As __Vertice
                        ' A ring's closing edge runs back to its first vertex jmin, after which
                        ' jmin moves to the next ring's start.
                        If jot = Me.ColVertices.Count Or vertice.radio = 1 Then
                            vertice_sig = Me.ColVertices.Item(jmin)
                            jmin = jot + 1
                            masmayor = True
                        Else
                            vertice_sig = Me.ColVertices.Item(jot + 1)
                            masmayor = False
                        End If
                        Dim xf As Double
                        Dim yf As Double
                        If EsCanto Then
                            xf = vertice_sig.U
                            yf = vertice_sig.V
                        Else
                            xf = vertice_sig.V
                            yf = vertice_sig.U
                        End If
                        ' On a ring's first edge the per-ring flags are reset; if that edge gets
                        ' split, a split in the same direction on the ring's closing edge is
                        ' skipped.
                        If jot = jmin Then
                            masmenor = True
                            div_nueva_mayor = False
                            div_nueva_menor = False
                        Else
                            masmenor = False
                        End If
                        ' Edges parallel to the line are never split; cedula only counts those
                        ' lying on it.
                        If xo = xf Then
                            If xo = CZ Then cedula += 1
                        Else
                            ' Both tests run on every edge, so an edge starting exactly on the
                            ' line qualifies and a copy of that vertex is inserted;
                            ' RecortarContorno removes such consecutive duplicates with
                            ' BorrarVerticesConsecutivosIguales.
                            If xo <= CZ Then
                                If xf >= CZ Then
                                    If jot = JanteriorMin + 1 And Not jmin = jot Then
                                    Else
                                        If Not (masmayor And div_nueva_mayor) Then
                                            empezado = True
                                            empz_mayor = True
                                            jmayor += 1
                                            If xf - xo = 0 Then
                                                czo = -yo
                                            Else
                                                ' Linear interpolation along the edge: from (U 0, V
                                                ' 0) to (U 10, V 5) with CZ 4 and EsCanto, czo = 0 +
                                                ' 0.4 · 5 = 2, giving global (4, 2), stored as local
                                                ' coordinates.
                                                czo = yo + (CZ - xo) / (xf - xo) * (yf - yo)
                                            End If
                                            Dim X As Double
                                            Dim Y As Double
                                            If EsCanto Then
                                                X = Calc_Xc(CZ, czo)
                                                Y = Calc_Yc(CZ, czo)
                                            Else
                                                X = Calc_Xc(czo, CZ)
                                                Y = Calc_Yc(czo, CZ)
                                            End If
                                            ' Splitting edge jot adds one to Count, so the new
                                            ' vertex becomes jot + 1 and is visited next.
                                            DividirTramo(jot, X, Y, False)
                                            div += 1
                                            JanteriorMin = jot
                                            If masmenor Then div_nueva_mayor = True
                                        End If
                                    End If
                                End If
                            End If
                            If xo >= CZ Then
                                If xf <= CZ Then
                                    If jot = JanteriorMax + 1 And Not jmin = jot Then
                                    Else
                                        If Not (masmayor And div_nueva_menor) Then
                                            empezado = True
                                            empz_menor = True
                                            jmayor += 1
                                            If xf - xo = 0 Then
                                                czo = yo
                                            Else
                                                czo = yo + (CZ - xo) / (xf - xo) * (yf - yo)
                                            End If
                                            Dim X As Double
                                            Dim Y As Double
                                            If EsCanto Then
                                                X = Calc_Xc(CZ, czo)
                                                Y = Calc_Yc(CZ, czo)
                                            Else
                                                X = Calc_Xc(czo, CZ)
                                                Y = Calc_Yc(czo, CZ)
                                            End If
                                            DividirTramo(jot, X, Y, False)
                                            div += 1
                                            JanteriorMax = jot
                                            If masmenor Then div_nueva_menor = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        If Not EsCanto Then czo = -czo
                        If empezado Then

                            If jmayor / 2 = CInt(jmayor / 2) Then
                                Dimenfr = (czo_ant - czo) / 2
                                If EsCanto Then
                                    If empz_menor Then Dimenfr = -Dimenfr
                                Else
                                    If empz_mayor Then Dimenfr = -Dimenfr
                                End If
                            Else
                                czo_ant = czo
                            End If
                        End If
                    Case True
                End Select
            Loop While jot < Me.ColVertices.Count
            Return div
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Función que calcula el Ancho ó el Canto del contorno a una cierta distancia del eje local (eje Z ó eje Y)
    ''' </summary>
    ''' <param name="CZ"></param>
    ''' <param name="EsCanto"></param>
    ''' <param name="Ymin"></param>
    ''' <param name="Ymax"></param>
    ''' <param name="DistGFranja"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Dimension(ByVal CZ As Double, ByVal EsCanto As Boolean, Optional ByRef Ymin As Double = 99999, Optional ByRef Ymax As Double = -99999, Optional ByRef DistGFranja As Double = 0) As Double
        Dim cedula As Double, DimTotal As Double
        Dim div_nueva_menor, div_nueva_mayor As Boolean
        Dim Dim1 As Double
        Try
            DistGFranja = 0
            If TipoContorno = TiposContorno.SinDefinir Then Return Nothing

            Dim jmin As Integer = 1
            Dim JanteriorMin As Integer = -1
            Dim JanteriorMax As Integer = -1
            Dim masmenor, masmayor As Boolean
            Dim jcedula As Integer = 0
            Dim jmayor As Integer = 0
            Dim jot As Integer
            ' Example: rectangle with U ±15, V 0 to 50 in vertex order (15,0), (15,50), (-15,50),
            ' (-15,0), cut at V = 20. Edges 2 and 4 are parallel; edge 1 crosses upward at U 15
            ' and edge 3 downward at U -15, each giving 15 after the final sign change, so the
            ' width is 30 and the centre (15 + -15) / 2 = 0.
            For jot = 1 To Me.ColVertices.Count
                Dim vertice As __Vertice = Me.ColVertices.Item(jot)
                Dim xo As Double
                Dim yo As Double
                If EsCanto Then
                    xo = vertice.U
                    yo = vertice.V
                Else
                    xo = vertice.V
                    yo = vertice.U
                End If
                Dim DimTramo As Double = 0
                Dim Dimenfr As Double = 0
                Dim empezado As Boolean = False
                Dim empz_menor As Boolean = False
                Dim empz_mayor As Boolean = False
                Select Case Me.Circular
                    Case False
                        Dim vertice_sig As __Vertice
                        If jot = Me.ColVertices.Count Or vertice.radio = 1 Then
                            vertice_sig = Me.ColVertices.Item(jmin)
                            jmin = jot + 1
                            masmayor = True
                        Else
                            vertice_sig = Me.ColVertices.Item(jot + 1)
                            masmayor = False
                        End If
                        Dim xf As Double
                        Dim yf As Double
                        If EsCanto Then
                            xf = vertice_sig.U
                            yf = vertice_sig.V
                        Else
                            xf = vertice_sig.V
                            yf = vertice_sig.U
                        End If
                        If jot = jmin Then
                            masmenor = True
                            div_nueva_mayor = False
                            div_nueva_menor = False
                        Else
                            masmenor = False
                        End If
                        If xo = xf Then
                            If xo = CZ Then jcedula += 1
                        Else
                            If xo <= CZ Then
                                If xf >= CZ Then
                                    If jot = JanteriorMin + 1 And Not jmin = jot Then
                                    Else
                                        If Not (masmayor And div_nueva_mayor) Then
                                            empezado = True
                                            empz_mayor = True
                                            jmayor += 1
                                            If xf - xo = 0 Then
                                                DimTramo = -(yo)
                                            Else
                                                DimTramo = -(yo + (CZ - xo) / (xf - xo) * (yf - yo))
                                            End If
                                            If -DimTramo < Ymin Then Ymin = -DimTramo
                                            If -DimTramo > Ymax Then Ymax = -DimTramo
                                            JanteriorMin = jot
                                            If masmenor Then div_nueva_mayor = True
                                        End If
                                    End If
                                End If
                            End If
                            If xo >= CZ Then
                                If xf <= CZ Then
                                    If jot = JanteriorMax + 1 And Not jmin = jot Then
                                    Else
                                        If Not (masmayor And div_nueva_menor) Then
                                            empezado = True
                                            empz_menor = True
                                            jmayor += 1
                                            If xf - xo = 0 Then
                                                DimTramo = yo
                                            Else
                                                DimTramo = yo + (CZ - xo) / (xf - xo) * (yf - yo)
                                            End If
                                            If DimTramo < Ymin Then Ymin = DimTramo
                                            If DimTramo > Ymax Then Ymax = DimTramo
                                            JanteriorMax = jot
                                            If masmenor Then div_nueva_menor = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        If Not EsCanto Then DimTramo = -DimTramo
                        If empezado Then

                            ' Odd crossings are remembered in Dim1; each even one closes a pair
                            ' whose midpoint is (Dim1 - DimTramo) / 2, sign-corrected by crossing
                            ' direction, and whose length is DimTramo + Dim1.
                            If jmayor / 2 = CInt(jmayor / 2) Then
                                Dimenfr = (Dim1 - DimTramo) / 2
                                If EsCanto Then
                                    If empz_menor Then Dimenfr = -Dimenfr
                                Else
                                    If empz_mayor Then Dimenfr = -Dimenfr
                                End If
                                cedula += (DimTramo + Dim1) * Dimenfr
                            Else
                                Dim1 = DimTramo
                            End If
                        End If
                    Case True
                        ' Circle: chord 2√(r² − d²), with d the centre's distance from the line,
                        ' negative for a hole and centred on the circle's centre; radius 10 at
                        ' distance 6 gives 16.
                        Dim r As Double = vertice.radio

                        If xo + Math.Abs(r) > CZ Then
                            If xo - Math.Abs(r) < CZ Then
                                Dim fibradist As Double = xo - CZ
                                If r > 0 Then
                                    DimTramo = 2 * Math.Sqrt(r ^ 2 - fibradist ^ 2)
                                Else
                                    DimTramo = -2 * Math.Sqrt(r ^ 2 - fibradist ^ 2)
                                End If
                                Dim cent As Double = yo - (DimTramo / 2)
                                Dim ZeMax As Double = yo + (DimTramo / 2)
                                Dimenfr = (cent + ZeMax) / 2
                                If cent < Ymin Then Ymin = cent
                                If ZeMax > Ymax Then Ymax = ZeMax
                            End If
                        End If
                        cedula += DimTramo * Dimenfr
                End Select
                DimTotal += DimTramo
            Next
            ' Si hay mas de dos vértices con abcisa igual a CZ, se calcula con éste último de los situados en el contorno
            If jcedula > 1 Then
                Dim AnchoIzda As Double
                Dim AnchoDcha As Double
                ' The probes sit 0.001 contour units either side of CZ, an absolute offset
                ' whatever the unit.
                AnchoIzda = Dimension(CZ - 0.001, EsCanto)
                AnchoDcha = Dimension(CZ + 0.001, EsCanto)
                Dim AnchoMayor As Double = Math.Max(AnchoIzda, AnchoDcha)
                DimTotal = Math.Min(AnchoMayor, DimTotal)
            End If

            ' An empty cut (total 0) leaves DistGFranja at 0.
            If Not DimTotal = 0 Then DistGFranja = CDbl(cedula / DimTotal)

            ' Passing "" only reads the flag, so no calculation is started from inside this
            ' helper.
            If Me.SignoCambiado("") Then DimTotal = -CDbl(DimTotal)

            Dimension = DimTotal

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Metre version of CantoMax.
    ''' </summary>
    Public Function CantoMax_m(Coef_m As Double, Optional ByRef Ymax_m As Double = 0, Optional ByRef Ymin_m As Double = 0) As Double
        Try
            Dim Ymax As Double
            Dim Ymin As Double
            Dim Canto As Double = CantoMax(Ymax, Ymin)
            Dim canto_m As Double = Canto * Coef_m
            Ymax_m = Ymax * Coef_m
            Ymin_m = Ymin * Coef_m
            Return canto_m
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Depth as the spread of global V over vertices (± |radius| for circles) and coordinate bars.
    ''' Unlike AnchoMax, Vmax and Vmin are not zeroed first, so with no points they keep the
    ''' caller's values and the result is 0.
    ''' </summary>
    Public Function CantoMax(Optional ByRef Vmax As Double = 0, Optional ByRef Vmin As Double = 0) As Double
        Try
            Dim Calculado As Boolean = False
            If Not TipoContorno = ClContorno.TiposContorno.SinDefinir Then
                Dim I As Integer
                For I = 1 To ColVertices.Count
                    Dim Vertice As __Vertice = ColVertices.Item(I)
                    If Me.Circular Then
                        Dim rd As Double = Math.Abs(Vertice.radio)
                        If Calculado = False OrElse Vertice.V + rd > Vmax Then Vmax = Vertice.V + rd
                        If Calculado = False OrElse Vertice.V - rd < Vmin Then Vmin = Vertice.V - rd
                    Else
                        If Calculado = False OrElse Vertice.V > Vmax Then Vmax = Vertice.V
                        If Calculado = False OrElse Vertice.V < Vmin Then Vmin = Vertice.V
                    End If
                    Calculado = True
                Next
                For I = 1 To ColArmaduras.Count
                    Dim Armadura As CArmado = ColArmaduras.Item(I)
                    If Calculado = False OrElse Armadura.V > Vmax Then Vmax = Armadura.V
                    If Calculado = False OrElse Armadura.V < Vmin Then Vmin = Armadura.V
                    Calculado = True
                Next
            End If

            If Calculado Then
                _VMaxCalc = Vmax
                _VMinCalc = Vmin
                Return Vmax - Vmin
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

#End Region

#Region "Calculo"
    ''' <summary>
    ''' Short overload that reuses the stored reference modulus; its argument order differs from the
    ''' long overload it calls.
    ''' </summary>
    Public Function CalcularPropiedades(ByVal RespectoEjesContorno As Boolean, Optional ByVal TipoCalculo As ClSeccion.TiposCalculo = ClSeccion.TiposCalculo.SinEsfuerzo, Optional ByVal TipoAcciones As Integer = 0, Optional ByRef RespAx As Double = 0, Optional ByRef RespAy As Double = 0, Optional ByRef RespIX As Double = 0, Optional ByRef RespIY As Double = 0, Optional ByRef RespXG As Double = 0, Optional ByRef RespYG As Double = 0, Optional ByVal SeccionReducida As Boolean = True) As Boolean
        Return CalcularPropiedades(_Ehomog_Nmm2, TipoCalculo, TipoAcciones, RespectoEjesContorno, RespAx, RespAy, RespIX, RespIY, RespXG, RespYG, SeccionReducida)
    End Function
    ''' <summary>
    ''' Adds one full circle to the running sums: signed area π r² n (negative for a negative
    ''' radius), own inertia π r⁴ n / 4 plus the parallel-axis term, and first moments about both
    ''' axes. For r 0.1, n 1 and centre (0, 0.2): area 0.031416 and IX += 0.0000785 + 0.031416 ·
    ''' 0.04 = 0.001335. A zero radius adds nothing and returns False.
    ''' </summary>
    Private Function CalculaCirculo(ByVal Radio As Double, ByVal Nhom As Double, ByVal XXX As Double, ByVal YYY As Double, ByRef RespAx As Double, ByRef RespAy As Double, _
                                    ByRef RespIX As Double, ByRef RespIY As Double, ByRef RespXG As Double, ByRef RespYG As Double, _
                                    ByRef RespSX As Double, ByRef RespSY As Double) As Boolean
        Try
            If Not Radio = 0 Then
                Dim NegPos As Integer
                NegPos = CInt(Radio / Math.Abs(Radio))
                Dim AreaCirculo As Double
                AreaCirculo = NegPos * Math.PI * Radio ^ 2 * Nhom
                Dim AreaCirculoRedondo As Double = AreaCirculo
                Dim InerciaX As Double
                InerciaX = NegPos * Math.PI / 4 * Radio ^ 4 * Nhom
                Dim InerciaCirculoRedondo As Double = InerciaX
                Dim AreaPorPared As Double
                AreaPorPared = 0
                Dim AreaPorParedRedondeada As Double = AreaPorPared

                RespAx += AreaCirculo
                RespAy += AreaCirculoRedondo
                RespIX += InerciaX + AreaCirculo * YYY ^ 2
                RespIY += InerciaCirculoRedondo + AreaCirculoRedondo * XXX ^ 2
                RespXG += XXX * AreaCirculoRedondo
                RespYG += YYY * AreaCirculo
                RespSX += AreaPorPared + AreaCirculo * YYY
                RespSY += AreaPorParedRedondeada + AreaCirculoRedondo * XXX

                Return True

            End If


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")


        End Try
    End Function
    ''' <summary>
    ''' Computes homogenised area, first and second moments and centroid of the contour and its
    ''' bars. Vertices are refreshed first; ratios come from CalcularN and are chosen by
    ''' TipoAcciones. Polygons are integrated edge by edge, circles through CalculaCirculo, and bars
    ''' from the last CalculaDistanciasArmaduras_m only when a reference modulus applies. Then the
    ''' Signo rule is applied and results are stored either as centroidal local values or as global
    ''' values about the origin.
    ''' </summary>
    Public Function CalcularPropiedades(ByVal Ehomogeneizacion_Nmm2 As Double, ByVal TipoCalculo As ClSeccion.TiposCalculo, ByVal TipoAcciones As Integer, ByVal RespectoEjesContorno As Boolean, Optional ByRef RespAx As Double = 0, Optional ByRef RespAy As Double = 0, Optional ByRef RespIX As Double = 0, Optional ByRef RespIY As Double = 0, Optional ByRef RespXG As Double = 0, Optional ByRef RespYG As Double = 0, Optional ByVal SeccionReducida As Boolean = True, Optional ByRef RespSX As Double = 0, Optional ByRef RespSY As Double = 0) As Boolean
        Try

            AsignarVertices()
            ' Without the reduced section the reference modulus is forced to 0, which makes every
            ' ratio 1 and skips the bars.
            If SeccionReducida Then
                _Ehomog_Nmm2 = Ehomogeneizacion_Nmm2
            Else
                Ehomogeneizacion_Nmm2 = 0
            End If
            Call CalcularN(Ehomogeneizacion_Nmm2)
            Dim n_temp As Double

            Select Case TipoAcciones
                Case CTipoAccion.Permanente : n_temp = _n1
                Case CTipoAccion.Permanente_sin_retraccion : n_temp = _n2
                Case Else : n_temp = _n0
            End Select

            Dim NHom As Double
            NHom = n_temp

            ' With NegPos -1 the edge integrals give a positive area for the vertex order the
            ' parametric shapes use, for instance the rectangle.
            Dim NegPos As Integer = -1
            _A_sin_armaduras = 0
            RespAx = 0
            RespAy = 0
            RespIX = 0
            RespIY = 0
            RespXG = 0
            RespYG = 0
            RespSX = 0
            RespSY = 0
            mvarNumeroSubContornos = 0
            ReDim mvarAreaSubContorno(1)

            ' In tension a concrete contour gets ratio 0, so it adds no area or inertia; its bars
            ' still count.
            If TipoCalculo = ClSeccion.TiposCalculo.Traccion Then
                If Not Material Is Nothing AndAlso Me.Material.Tipo = CMaterial.TipoMaterial.Hormigon Then NHom = 0
            End If


            ' ContornoCircular
            '-----------------
            If Me.Circular Then
                ' Redondos circles are the bars themselves and enter through the bar array, so
                ' they are not added here.
                If Not TipoContorno = ClContorno.TiposContorno.Redondos Then
                    Dim I As Integer
                    For I = 1 To Me.ColVertices.Count
                        Dim radiN As Double = Me.ColVertices.Item(I).radio
                        If Not radiN = 0 Then
                            Dim xc As Double
                            Dim yc As Double
                            If RespectoEjesContorno Then
                                xc = Me.ColVertices.Item(I).uc
                                yc = Me.ColVertices.Item(I).vc
                            Else
                                xc = Me.ColVertices.Item(I).U
                                yc = Me.ColVertices.Item(I).V
                            End If
                            CalculaCirculo(radiN, NHom, xc, yc, RespAx, RespAy, RespIX, RespIY, RespXG, RespYG, RespSX, RespSY)
                        End If
                    Next
                End If
            Else
                Dim inicio As Integer = 1
                Dim AreaSubAcumulada As Double = 0
                Dim I As Integer
                For I = 1 To Me.ColVertices.Count
                    Dim vertice As __Vertice = Me.ColVertices.Item(I)
                    Dim aux As Boolean = False
                    Dim vertice_sig As __Vertice
                    Dim xo, yo, xf, yf, Area_x, IX_tramo, SX_tramo, Area_y, IY_tramo, SY_tramo As Double
                    ' Closing vertex of a ring: the edge returns to the ring's first vertex and a
                    ' ring slot is added.
                    If I = Me.ColVertices.Count Or vertice.radio = 1 Then
                        vertice_sig = Me.ColVertices.Item(inicio)
                        inicio = I + 1
                        mvarNumeroSubContornos += 1
                        aux = True
                        If mvarNumeroSubContornos > 0 Then
                            ReDim Preserve mvarAreaSubContorno(mvarNumeroSubContornos)
                        End If
                    Else
                        vertice_sig = Me.ColVertices.Item(I + 1)
                    End If
                    If RespectoEjesContorno Then
                        xo = vertice.uc
                        yo = vertice.vc
                        xf = vertice_sig.uc
                        yf = vertice_sig.vc
                    Else
                        xo = vertice.U
                        yo = vertice.V
                        xf = vertice_sig.U
                        yf = vertice_sig.V
                    End If

                    ' Edge terms of the closed-polygon integrals about the axes (v = 0 for the X
                    ' quantities, u = 0 for the Y ones); Area_x (yf² + yo²) / 6 equals −(xf −
                    ' xo)(yf + yo)(yf² + yo²) / 12, the exact second moment under the edge. For
                    ' the rectangle U ±15, V 0 to 50, only the top edge (15,50)→(-15,50)
                    ' contributes to X: Area_x = 1500 and IX_tramo = 1,250,000 = 30·50³/3.
                    Area_x = NegPos * (xf - xo) * NHom * (yf + yo) / 2
                    IX_tramo = 1 / 6 * Area_x * (yf ^ 2 + yo ^ 2)
                    SX_tramo = NegPos * (xf - xo) * NHom * (yf ^ 2 + yo ^ 2 + yo * yf) / 6
                    Area_y = -NegPos * (yf - yo) * NHom * (xf + xo) / 2
                    IY_tramo = 1 / 6 * Area_y * (xf ^ 2 + xo ^ 2)
                    SY_tramo = -NegPos * (yf - yo) * NHom * (xf ^ 2 + xo ^ 2 + xo * xf) / 6

                    RespAx = RespAx + Area_x
                    RespAy = RespAy + Area_y
                    RespIX = RespIX + IX_tramo
                    RespIY = RespIY + IY_tramo
                    ' RespXG and RespYG collect first moments here and only become centroid
                    ' coordinates after the division further down.
                    RespXG = RespXG + SY_tramo
                    RespYG = RespYG + SX_tramo
                    RespSX = RespSX + SX_tramo
                    RespSY = RespSY + SY_tramo

                    ' Calculo del área de los subcontornos
                    If aux Then
                        If mvarNumeroSubContornos = 1 Then
                            mvarAreaSubContorno(mvarNumeroSubContornos) = RespAx
                        Else
                            mvarAreaSubContorno(mvarNumeroSubContornos) = RespAx - AreaSubAcumulada
                        End If
                        AreaSubAcumulada = RespAx
                    End If
                Next I

            End If
            _A_sin_armaduras = RespAx

            If Not Ehomogeneizacion_Nmm2 = 0 Then
                ' Se calcula el área de las armaduras sólo cuando se homogeinice una sección
                Call CalcularN(Ehomogeneizacion_Nmm2, True)
                Select Case TipoAcciones
                    Case CTipoAccion.Permanente : n_temp = _n1
                    Case CTipoAccion.Permanente_sin_retraccion : n_temp = _n2
                    Case Else : n_temp = _n0
                End Select
                NHom = n_temp
                Call CalcularN(Ehomogeneizacion_Nmm2)
                Dim I As Integer
                For I = 1 To _Armadura_Numero
                    With _Armaduras(I)
                        Dim xc As Double
                        Dim yc As Double
                        If RespectoEjesContorno Then
                            xc = .uc
                            yc = .vc
                        Else
                            xc = .U
                            yc = .V
                        End If
                        CalculaCirculo(.Diametro / 2, NHom, xc, yc, RespAx, RespAy, RespIX, RespIY, RespXG, RespYG, RespSX, RespSY)
                    End With
                Next I
            End If

            ' - Calculo de RespXG (Dist. del C.D.G. al origen) ............
            If Not RespAx = 0 Then RespYG = RespYG / RespAx
            ' Centroid = first moment / area, YG from Ax and XG from Ay: the 30 by 50 rectangle
            ' has SX 37,500, so YG = 37,500 / 1500 = 25. A zero area leaves the raw moment in
            ' place.
            If Not RespAy = 0 Then RespXG = RespXG / RespAy
            ' Macizo wants a positive area and Hueco a negative one; when that fails, area,
            ' inertias, first moments and ring areas are negated, while the centroid, a ratio,
            ' stays. A square of side 2 traced the negative way gives -4, and with Macizo it
            ' becomes 4.
            Dim CambiarSigno As Boolean = False
            Select Case Me.Signo
                Case ClContorno.Signos.SegunCoordenadas
                    ' Nada
                Case ClContorno.Signos.Macizo
                    If RespAx > 0 Then
                        ' No hay que hacer nada
                    Else
                        CambiarSigno = True
                    End If
                Case ClContorno.Signos.Hueco
                    If RespAx < 0 Then
                        ' No hay que hacer nada
                    Else
                        CambiarSigno = True
                    End If
            End Select
            If CambiarSigno Then
                _SignoCambiado = True
                A_sin_armaduras = -Me.A_sin_armaduras
                RespAx = -RespAx
                RespAy = -RespAy
                RespIX = -RespIX
                RespIY = -RespIY
                RespSX = -RespSX
                RespSY = -RespSY
                For I As Integer = 0 To mvarAreaSubContorno.GetUpperBound(0)
                    mvarAreaSubContorno(I) = -mvarAreaSubContorno(I)
                Next
            Else
                _SignoCambiado = False
            End If
            _Area = RespAx
            ' Local-axis results are moved to the centroid with the parallel-axis rule: the
            ' rectangle's 1,250,000 becomes 1,250,000 − 25² · 1500 = 312,500 = 30·50³/12, and SX
            ' drops to 0. Global results are stored about the origin as computed.
            If RespectoEjesContorno Then
                mvarXGc = RespXG
                mvarYGc = RespYG
                RespIX = RespIX - RespYG ^ 2 * RespAx
                RespIY = RespIY - RespXG ^ 2 * RespAy
                _IXc = RespIX
                _IYc = RespIY
                RespSX = RespSX - RespYG * RespAx
                RespSY = RespSY - RespXG * RespAy
                _SXc = RespSX
                _SYc = RespSY
            Else
                mvarXG = RespXG
                mvarYG = RespYG
                _IX = RespIX
                _IY = RespIY
                _SX = RespSX
                _SY = RespSY
            End If
            _Calculado = True
            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Bounding box from the vertex collection in global coordinates, passing the Circular flag;
    ''' Limites_c does the same in local coordinates.
    ''' </summary>
    Public Function Limites(ByRef Xmax As Double, ByRef Xmin As Double, ByRef Ymax As Double, ByRef Ymin As Double) As Boolean
        Try
            Dim R As Boolean = Me.ColVertices.Limites(Xmax, Xmin, Ymax, Ymin, Circular)
            Return R
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function Limites_c(ByRef Xmax As Double, ByRef Xmin As Double, ByRef Ymax As Double, ByRef Ymin As Double) As Boolean
        Try
            Dim R As Boolean = Me.ColVertices.Limites_c(Xmax, Xmin, Ymax, Ymin, Circular)
            Return R
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function CalcularCentroOrigen() As Boolean
        Try
            If _CentrarOrigen Then
                Select Case TipoContorno
                    Case ClContorno.TiposContorno.I,
                         ClContorno.TiposContorno.T,
                         ClContorno.TiposContorno.T_invertida,
                         ClContorno.TiposContorno.C_doble,
                         ClContorno.TiposContorno.U,
                         ClContorno.TiposContorno.n,
                         ClContorno.TiposContorno.L_doble,
                         ClContorno.TiposContorno.L_invertida_doble,
                         ClContorno.TiposContorno.Cajon,
                         ClContorno.TiposContorno.Rectangular
                        _Incremento_u = 0
                        _Incremento_v = -_D(1) / 2
                    Case ClContorno.TiposContorno.C,
                         ClContorno.TiposContorno.L,
                         ClContorno.TiposContorno.L_invertida
                        _Incremento_u = -_D(2) / 2
                        _Incremento_v = -_D(1) / 2
                    Case ClContorno.TiposContorno.Tuberia,
                         ClContorno.TiposContorno.Circular,
                         ClContorno.TiposContorno.Redondos
                        _Incremento_u = 0
                        _Incremento_v = 0
                    Case ClContorno.TiposContorno.PorCoordenadas
                        ' No se hace ningún calculo
                End Select
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Regenerates the vertex list from D() and the offsets for each parametric type, sets Circular
    ''' to match and passes the coordinate system to every vertex; PorCoordenadas vertices and all
    ''' coordinate bars are reassigned from their own local coordinates so a change of origin or
    ''' rotation moves them too. Every geometry setter calls it.
    ''' </summary>
    Public Function AsignarVertices() As Boolean
        Try
            Call CalcularCentroOrigen()
            ' Local copies, so adding D(1) below leaves the stored offsets unchanged.
            Dim Incremento_u As Double = _Incremento_u
            Dim Incremento_v As Double = _Incremento_v
            Select Case TipoContorno

                Case ClContorno.TiposContorno.SinDefinir

                Case ClContorno.TiposContorno.I
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(12)
                    ' D(1) is the total depth, D(4) and D(5) the flange width and thickness at the
                    ' largest v (drawn at the bottom, v grows downwards), D(6) the web thickness, and
                    ' D(2) and D(3) the width and thickness of the flange drawn at the top.
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u - _D(4) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u - _D(4) / 2, Incremento_v - _D(5), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u - _D(6) / 2, Incremento_v - _D(5), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u - _D(6) / 2, Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(9).asignarCoordenadas(Incremento_u + _D(6) / 2, Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(10).asignarCoordenadas(Incremento_u + _D(6) / 2, Incremento_v - _D(5), 0, _sistema)
                    Me.ColVertices.Item(11).asignarCoordenadas(Incremento_u + _D(4) / 2, Incremento_v - _D(5), 0, _sistema)
                    Me.ColVertices.Item(12).asignarCoordenadas(Incremento_u + _D(4) / 2, Incremento_v, 0, _sistema)

                ' T: flange of width D(2) and thickness D(3) at the smallest v, web of width D(4)
                ' up to v = D(1), both centred on u.
                Case ClContorno.TiposContorno.T
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(8)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u - _D(4) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u - _D(4) / 2, Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u + _D(4) / 2, Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u + _D(4) / 2, Incremento_v, 0, _sistema)

                ' Inverted T: the D(2) by D(3) flange sits at the largest v and the D(4) web
                ' starts at v = 0.
                Case ClContorno.TiposContorno.T_invertida
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(8)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u - _D(4) / 2, Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u - _D(4) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(4) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(4) / 2, Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v, 0, _sistema)

                ' C: web of width D(4) from u = 0, flanges of width D(2) and thickness D(3) at
                ' both ends of the depth D(1); there is no v shift, so v runs upward from the
                ' offset.
                Case ClContorno.TiposContorno.C
                    Circular = False
                    Me.ColVertices.CrearVertices(8)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u + _D(2), Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + _D(2), Incremento_v + _D(3), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + _D(4), Incremento_v + _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(4), Incremento_v + _D(1) - _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(2), Incremento_v + _D(1) - _D(3), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u + _D(2), Incremento_v + _D(1), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u, Incremento_v + _D(1), 0, _sistema)

                ' Two C shapes mirrored about u = 0 with a gap D(5); radio 1 on vertex 8 closes
                ' the first ring. The mirrored ring is also listed in reverse order, so both rings
                ' keep the same orientation and a positive area.
                Case ClContorno.TiposContorno.C_doble
                    Circular = False
                    Me.ColVertices.CrearVertices(16)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u + _D(5) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(2), Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(2), Incremento_v + _D(3), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(4), Incremento_v + _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(4), Incremento_v + _D(1) - _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(2), Incremento_v + _D(1) - _D(3), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(2), Incremento_v + _D(1), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u + _D(5) / 2, Incremento_v + _D(1), 1, _sistema)
                    Me.ColVertices.Item(9).asignarCoordenadas(Incremento_u - _D(5) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(10).asignarCoordenadas(Incremento_u - _D(5) / 2, Incremento_v + _D(1), 0, _sistema)
                    Me.ColVertices.Item(11).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(2), Incremento_v + _D(1), 0, _sistema)
                    Me.ColVertices.Item(12).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(2), Incremento_v + _D(1) - _D(3), 0, _sistema)
                    Me.ColVertices.Item(13).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(4), Incremento_v + _D(1) - _D(3), 0, _sistema)
                    Me.ColVertices.Item(14).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(4), Incremento_v + _D(3), 0, _sistema)
                    Me.ColVertices.Item(15).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(2), Incremento_v + _D(3), 0, _sistema)
                    Me.ColVertices.Item(16).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(2), Incremento_v, 0, _sistema)

                ' U: legs of thickness D(4) over the full depth D(1), joined by a base of
                ' thickness D(3) at the largest v.
                Case ClContorno.TiposContorno.U
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(8)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u - _D(2) / 2 + _D(4), Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u - _D(2) / 2 + _D(4), Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(2) / 2 - _D(4), Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(2) / 2 - _D(4), Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v, 0, _sistema)

                ' Inverted U: base of thickness D(3) at the smallest v, legs of thickness D(4) up
                ' to D(1).
                Case ClContorno.TiposContorno.n
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(8)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(2) / 2 - _D(4), Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(2) / 2 - _D(4), Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u - _D(2) / 2 + _D(4), Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u - _D(2) / 2 + _D(4), Incremento_v, 0, _sistema)

                ' L: leg of thickness D(4) over the depth D(1), flange of width D(2) and thickness
                ' D(3) at the largest v.
                Case ClContorno.TiposContorno.L
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(6)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + _D(4), Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + _D(4), Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(2), Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(2), Incremento_v, 0, _sistema)

                ' Two L shapes mirrored about u = 0 with a gap D(5); vertex 6 closes the first
                ' ring, and the left ring is filled from index 12 down to 7, which restores the
                ' orientation that mirroring reverses.
                Case ClContorno.TiposContorno.L_doble
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(12)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u + _D(5) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u + _D(5) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(4), Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(4), Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(2), Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(2), Incremento_v, 1, _sistema)
                    Me.ColVertices.Item(12).asignarCoordenadas(Incremento_u - _D(5) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(11).asignarCoordenadas(Incremento_u - _D(5) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(10).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(4), Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(9).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(4), Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(2), Incremento_v - _D(3), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(2), Incremento_v, 0, _sistema)

                ' Inverted L: flange of width D(2) and thickness D(3) at the smallest v, leg of
                ' thickness D(4) over the depth.
                Case ClContorno.TiposContorno.L_invertida
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(6)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + _D(2), Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + _D(2), Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(4), Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(4), Incremento_v, 0, _sistema)

                ' Mirrored pair of inverted L shapes, built like the double L.
                Case ClContorno.TiposContorno.L_invertida_doble
                    Incremento_v += _D(1)
                    Circular = False
                    Me.ColVertices.CrearVertices(12)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u + _D(5) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u + _D(5) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(2), Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(2), Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(4), Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(5) / 2 + _D(4), Incremento_v, 1, _sistema)
                    Me.ColVertices.Item(12).asignarCoordenadas(Incremento_u - _D(5) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(11).asignarCoordenadas(Incremento_u - _D(5) / 2, Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(10).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(2), Incremento_v - _D(1), 0, _sistema)
                    Me.ColVertices.Item(9).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(2), Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(4), Incremento_v - _D(1) + _D(3), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u - _D(5) / 2 - _D(4), Incremento_v, 0, _sistema)

                ' Box: outer rectangle D(2) by D(1) on vertices 1 to 4, closed by radio 1 on
                ' vertex 4, and an inner ring inset D(4) at the sides and D(3) at top and bottom.
                ' Indices 5 to 8 run the inner ring opposite to the outer one, so its area is
                ' subtracted as a hole.
                Case ClContorno.TiposContorno.Cajon
                    Circular = False
                    Me.ColVertices.CrearVertices(8)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v + _D(1), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v + _D(1), 1, _sistema)
                    Me.ColVertices.Item(8).asignarCoordenadas(Incremento_u - _D(2) / 2 + _D(4), Incremento_v + _D(3), 0, _sistema)
                    Me.ColVertices.Item(7).asignarCoordenadas(Incremento_u + _D(2) / 2 - _D(4), Incremento_v + _D(3), 0, _sistema)
                    Me.ColVertices.Item(6).asignarCoordenadas(Incremento_u + _D(2) / 2 - _D(4), Incremento_v + _D(1) - _D(3), 0, _sistema)
                    Me.ColVertices.Item(5).asignarCoordenadas(Incremento_u - _D(2) / 2 + _D(4), Incremento_v + _D(1) - _D(3), 0, _sistema)

                ' Pipe: two concentric circles, outer diameter D(1) and inner diameter D(2) with
                ' negative radius, so the hole's area is subtracted.
                Case ClContorno.TiposContorno.Tuberia
                    Circular = True
                    Me.ColVertices.CrearVertices(2)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u, Incremento_v, _D(1) / 2, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u, Incremento_v, -Me.D(2) / 2, _sistema)

                ' Bar grid: D(2) bars per row, D(3) rows, spacing D(4) along u and D(5) along v,
                ' each of diameter D(1), centred on the offsets. Example: 3 by 2 with spacings 10
                ' and 20 gives u = -10, 0, 10 and v = -10, 10. With a zero count the vertex list
                ' is left as it was.
                Case ClContorno.TiposContorno.Redondos
                    Dim NVert As Integer
                    Circular = True
                    ' CInt rounds half to even, so 2.5 becomes 2; the rounded counts are written
                    ' back into _D.
                    _D(2) = CInt(_D(2))
                    _D(3) = CInt(_D(3))
                    NVert = CInt(_D(2)) * CInt(_D(3))
                    If NVert > 0 Then
                        Me.ColVertices.CrearVertices(NVert)
                        Dim a, b, x, y As Double
                        Dim i, j, z As Integer
                        ' Span between outer bar centres in each direction; starting at minus half
                        ' of it centres the grid on the offsets.
                        a = ((CInt(_D(2))) - 1) * (_D(4))
                        b = ((CInt(_D(3))) - 1) * (_D(5))
                        x = -a / 2
                        y = -b / 2
                        z = 0
                        For i = 1 To CInt(_D(3))
                            x = -a / 2
                            For j = 1 To CInt(_D(2))
                                z = z + 1
                                Me.ColVertices.Item(z).asignarCoordenadas(Incremento_u + x, Incremento_v + y, _D(1) / 2, _sistema)
                                x = x + _D(4)
                            Next
                            y = y + _D(5)
                        Next
                    End If


                ' Rectangle of width D(2) centred on u and depth D(1) from the v offset; this
                ' vertex order gives a positive area under the default sign.
                Case ClContorno.TiposContorno.Rectangular
                    Circular = False
                    Me.ColVertices.CrearVertices(4)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v, 0, _sistema)
                    Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u + _D(2) / 2, Incremento_v + _D(1), 0, _sistema)
                    Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v + _D(1), 0, _sistema)
                    Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u - _D(2) / 2, Incremento_v, 0, _sistema)

                ' Plate strip of thickness D(1) along the segment (D(2), D(3)) to (D(4), D(5)),
                ' offset half the thickness to each side along (sin, −cos). From (0,0) to (10,0)
                ' with thickness 2 the corners are (0,-1), (10,-1), (10,1), (0,1). A zero-length
                ' segment gives four points with no area.
                Case ClContorno.TiposContorno.Lamina
                    Circular = False
                    Me.ColVertices.CrearVertices(4)
                    Dim e, em, xi, yi, xf, yf, Lt, sina, cosa, DXem, DYem As Double
                    e = _D(1)
                    em = e / 2
                    xi = _D(2)
                    yi = _D(3)
                    xf = _D(4)
                    yf = _D(5)
                    Lt = Math.Sqrt((xf - xi) ^ 2 + (yf - yi) ^ 2)
                    If Lt = 0 Then
                        Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u + xi, Incremento_v + yi, 0, _sistema)
                        Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u + xf, Incremento_v + yf, 0, _sistema)
                        Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + xf, Incremento_v + yf, 0, _sistema)
                        Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + xi, Incremento_v + yi, 0, _sistema)
                    Else
                        sina = (yf - yi) / Lt
                        cosa = (xf - xi) / Lt
                        DXem = em * sina
                        DYem = em * cosa
                        Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u + xi + DXem, Incremento_v + yi - DYem, 0, _sistema)
                        Me.ColVertices.Item(2).asignarCoordenadas(Incremento_u + xf + DXem, Incremento_v + yf - DYem, 0, _sistema)
                        Me.ColVertices.Item(3).asignarCoordenadas(Incremento_u + xf - DXem, Incremento_v + yf + DYem, 0, _sistema)
                        Me.ColVertices.Item(4).asignarCoordenadas(Incremento_u + xi - DXem, Incremento_v + yi + DYem, 0, _sistema)
                    End If

                ' Solid circle of diameter D(1).
                Case ClContorno.TiposContorno.Circular
                    Circular = True
                    Me.ColVertices.CrearVertices(1)
                    Me.ColVertices.Item(1).asignarCoordenadas(Incremento_u, Incremento_v, _D(1) / 2, _sistema)

                ' User vertices keep their local coordinates and radio; reassigning pushes the
                ' current system into them.
                Case ClContorno.TiposContorno.PorCoordenadas
                    Dim I As Integer
                    For I = 1 To Me.ColVertices.Count
                        With Me.ColVertices.Item(I)
                            .asignarCoordenadas(.uc, .vc, .radio, _sistema)
                        End With
                    Next

            End Select
            ' Coordinate bars are placed again from their local coordinates whatever the type.
            Dim IArmadura As Integer
            For IArmadura = 1 To Me.ColArmaduras.Count
                With Me.ColArmaduras.Item(IArmadura)
                    .AsignarCoordenadas(.uc, .vc, .As_cm2, _sistema)
                End With
            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Scales the contour by Coef: the origin is scaled through the setters, each of which
    ''' rebuilds, then either the local coordinates and radio of user vertices or the six dimensions
    ''' are multiplied before a final rebuild.
    ''' </summary>
    Public Sub AplicarCoeficiente(ByVal Coef As Double)
        Try
            Me.U_Origen = _sistema.X_Origen * Coef
            Me.V_Origen = _sistema.Y_Origen * Coef
            Select Case TipoContorno
                Case ClContorno.TiposContorno.PorCoordenadas
                    Dim Vertice As __Vertice
                    For Each Vertice In Me.ColVertices
                        With Vertice
                            .asignarCoordenadas(.uc * Coef, .vc * Coef, .radio * Coef, _sistema)
                        End With
                    Next

                Case Else
                    Dim I As Integer
                    For I = 1 To 6
                        _D(I) = _D(I) * Coef
                    Next
                    AsignarVertices()

            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub


#End Region
    ''' <summary>
    ''' Torsion constant from closed formulas for box, pipe, rectangle and circle; other types, and
    ''' boxes or rectangles with a non-positive dimension, return 0. Circle with D(1) 2: π/2 · 1⁴ =
    ''' 1.5708. Box with D(2) = D(1) = 1 and thicknesses 0.1: CC = 0.18 and J = 2·0.1·0.1·0.9²·0.9²
    ''' / 0.18 = 0.0729.
    ''' </summary>
    Public Function Calcular_J_Torsion() As Double
        Try
            Dim D As Double
            Dim b As Double
            Select Case TipoContorno
                Case ClContorno.TiposContorno.Cajon
                    Dim e, f, h, b_ As Double
                    e = _D(4)
                    f = _D(3)
                    b_ = _D(2)
                    h = _D(1)
                    If b_ > 0 And h > 0 And f > 0 And e > 0 Then
                        Dim CC As Double = b_ * e + h * f - e ^ 2 - f ^ 2
                        If Not CC = 0 Then
                            D = 2 * e * f * (b_ - e) ^ 2 * (h - f) ^ 2 / CC
                        End If
                    End If
                Case ClContorno.TiposContorno.Tuberia
                    D = Math.PI / 2 * ((_D(1) / 2) ^ 4 - (_D(2) / 2) ^ 4)
                ' b takes the larger of D(1) and D(2) and h the smaller, so their order does not
                ' matter: b 2 and h 1 give about 0.4578.
                Case ClContorno.TiposContorno.Rectangular
                    b = Math.Max(_D(1), _D(2))
                    Dim h As Double
                    h = Math.Min(_D(1), _D(2))
                    If b > 0 And h > 0 Then
                        D = b * h ^ 3 / 3 * (1 - 0.63 * h / b + 0.052 * h ^ 5 / b ^ 5)
                    End If
                Case ClContorno.TiposContorno.Circular
                    D = Math.PI / 2 * (_D(1) / 2) ^ 4

            End Select
            Return D
        Catch ex As Exception
            MsgBox("Error calculando la J: " & ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Previous vertex within the same ring, wrapping: for a ring's first vertex (index 1 or
    ''' following a radio-1 vertex) it returns the next radio-1 vertex after it, or the last vertex.
    ''' In a box whose vertex 4 closes the outer ring, 1 gives 4 and 5 gives 8.
    ''' </summary>
    Public Function DimeVerticeAnterior(ByVal Vertice As Integer) As Integer
        Try
            Dim NV As Integer = Me.ColVertices.Count
            If Vertice = 1 OrElse
            Me.ColVertices.Item(Vertice - 1).radio = 1 Then
                Dim I As Integer
                For I = Vertice + 1 To NV
                    If Me.ColVertices.Item(I).radio = 1 Then
                        Return I
                    End If
                Next
                Return NV
            Else
                Return Vertice - 1
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Next vertex within the same ring, wrapping: for a ring's last vertex (the final one or a
    ''' radio-1 one) it returns the vertex after the previous radio-1 vertex, or 1. In the box, 4
    ''' gives 1 and 8 gives 5.
    ''' </summary>
    Public Function DimeVerticeSiguiente(ByVal Vertice As Integer) As Integer
        Try
            Dim NV As Integer = Me.ColVertices.Count
            If Vertice = NV OrElse
            Me.ColVertices.Item(Vertice).radio = 1 Then
                Dim I As Integer
                For I = Vertice - 1 To 1 Step -1
                    If Me.ColVertices.Item(I).radio = 1 Then
                        Return I + 1
                    End If
                Next
                Return 1
            Else
                Return Vertice + 1
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' La declaración del redondo se hace a través de los vértices, cada vértice y su siguiente, como el del armado perimetral
    ''' </summary>
    ''' <param name="Vertice"></param>
    ''' <param name="Recubrimiento"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CoordenadasRedondo(ByRef Vertice As Integer, ByVal Recubrimiento As Double, ByVal RespectoEjesContorno As Boolean) As PointF
        Try

            Dim u1 As Double
            Dim u2 As Double
            Dim u3 As Double
            Dim v1 As Double
            Dim v2 As Double
            Dim v3 As Double

            Dim vt1 As Integer = DimeVerticeAnterior(Vertice)
            Dim vt3 As Integer = DimeVerticeSiguiente(Vertice)
            If RespectoEjesContorno Then
                u1 = Me.ColVertices.Item(vt1).uc
                v1 = Me.ColVertices.Item(vt1).vc
                u2 = Me.ColVertices.Item(Vertice).uc
                v2 = Me.ColVertices.Item(Vertice).vc
                u3 = Me.ColVertices.Item(vt3).uc
                v3 = Me.ColVertices.Item(vt3).vc
            Else
                u1 = Me.ColVertices.Item(vt1).U
                v1 = Me.ColVertices.Item(vt1).V
                u2 = Me.ColVertices.Item(Vertice).U
                v2 = Me.ColVertices.Item(Vertice).V
                u3 = Me.ColVertices.Item(vt3).U
                v3 = Me.ColVertices.Item(vt3).V
            End If

            Dim alfa1 As Double
            Dim alfa2 As Double
            Dim alfa_med As Double

            ' Cálculo de los puntos a partir de los parámetros dados y empezando por el vértice final
            ' Calculamos primero el ángulo formado por el sistema de coordenadas local del contorno y el segmento
            If Not u1 - u2 = 0 Then
                If Not v1 - v2 = 0 Then

                    ' Si se trata de un segmento se comienza con este cálculo

                    alfa1 = Math.Atan((v1 - v2) / (u1 - u2))

                    ' Atan only covers −π/2 to π/2; these adjustments move the direction into the
                    ' right quadrant within 0 to 2π.
                    If v1 < v2 _
                    And u1 < u2 Then alfa1 = alfa1 + Math.PI

                    If v1 > v2 _
                    And u1 < u2 Then alfa1 = alfa1 + Math.PI

                    If v1 < v2 _
                    And u1 > u2 Then alfa1 = alfa1 + Math.PI * 2
                Else
                    ' v2 = v1
                    If u2 > u1 Then
                        alfa1 = Math.PI
                    Else
                        alfa1 = 0
                    End If
                End If
            Else
                ' x2 = x1
                If v1 > v2 Then
                    alfa1 = Math.PI / 2
                Else
                    ' A downward vertical edge gives −π/2 here but 1.5π for alfa2; the two differ
                    ' by 2π, which turns the bisector by π and flips the sign of sin(alfa_med)
                    ' together, so the resulting point is the same.
                    alfa1 = -Math.PI / 2
                End If
            End If

            ' Cálculo de los puntos a partir de los parámetros dados y empezando por el vértice inicial, se calcula del mismo modo que el final a partir aquí y acaba en el cálculo de la distancia del punto inscrito, que es el mismo para ambos vértices
            If Not u3 - u2 = 0 Then
                If Not v3 - v2 = 0 Then
                    alfa2 = Math.Atan((v3 - v2) / (u3 - u2))

                    If v3 < v2 _
                    And u3 < u2 Then alfa2 = alfa2 + Math.PI

                    If v3 > v2 _
                    And u3 < u2 Then alfa2 = alfa2 + Math.PI

                    If v3 < v2 _
                    And u3 > u2 Then alfa2 = alfa2 + Math.PI * 2
                Else
                    ' v3 = v2
                    If u3 > u2 Then
                        alfa2 = 0
                    Else
                        alfa2 = Math.PI
                    End If
                End If
            Else
                If v2 > v3 Then
                    alfa2 = Math.PI * 1.5
                Else
                    alfa2 = Math.PI / 2
                End If
            End If

            ' Comienza el cálculo de la distancia del punto al vértice para ambos casos, es el mismo
            Dim Da1 As Double
            Dim Pas1 As Double
            Dim Pas2 As Double
            alfa_med = (alfa2 - alfa1) / 2
            Pas1 = alfa1
            Pas2 = Pas1 + alfa_med  ' Es el ángulo de la bisectriz del triángulo formado por el punto de origen, el vértice y el inscrito.
            ' When the last calculation flipped signs the cover is negated, which moves the point
            ' to the other side of the vertex along the bisector.
            If SignoCambiado("") Then Recubrimiento = -Recubrimiento
            ' Collinear neighbours make sin(alfa_med) 0; Da1 then stays 0 and the vertex itself is
            ' returned.
            If Not Math.Sin(alfa_med) = 0 Then Da1 = -Recubrimiento / Math.Sin(alfa_med)
            Dim xa1 As Single = u2 + Da1 * Math.Cos(Pas2)
            Dim ya1 As Single = v2 + Da1 * Math.Sin(Pas2)
            Return New PointF With {.X = xa1, .Y = ya1}

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shape types; every one except SinDefinir and PorCoordenadas has its vertices generated from
    ''' D() in AsignarVertices.
    ''' </summary>
    Public Enum TiposContorno
        SinDefinir
        I
        T
        T_invertida
        C
        C_doble
        U
        n
        L
        L_doble
        L_invertida
        L_invertida_doble
        Cajon
        Tuberia
        Rectangular
        Circular
        PorCoordenadas
        Redondos
        Lamina
    End Enum

    ''' <summary>
    ''' Case-insensitive lookup through ToUpper; anything unrecognised maps to SinDefinir, and "N"
    ''' gives the inverted U type n. A Nothing argument raises a NullReferenceException at ToUpper.
    ''' </summary>
    Public Shared Function DimeTipoContorno(ByVal Tipo As String) As TiposContorno
        Select Case Tipo.ToUpper
            Case "I" : Return TiposContorno.I
            Case "T" : Return TiposContorno.T
            Case "T_INVERTIDA" : Return TiposContorno.T_invertida
            Case "C" : Return TiposContorno.C
            Case "C_DOBLE" : Return TiposContorno.C_doble
            Case "U" : Return TiposContorno.U
            Case "N" : Return TiposContorno.n
            Case "L" : Return TiposContorno.L
            Case "L_DOBLE" : Return TiposContorno.L_doble
            Case "L_INVERTIDA" : Return TiposContorno.L_invertida
            Case "L_INVERTIDA_DOBLE" : Return TiposContorno.L_invertida_doble
            Case "CAJON" : Return TiposContorno.Cajon
            Case "TUBERIA" : Return TiposContorno.Tuberia
            Case "RECTANGULAR" : Return TiposContorno.Rectangular
            Case "CIRCULAR" : Return TiposContorno.Circular
            Case "PORCOORDENADAS" : Return TiposContorno.PorCoordenadas
            Case "REDONDOS" : Return TiposContorno.Redondos
            Case "LAMINA" : Return TiposContorno.Lamina
            Case Else : Return TiposContorno.SinDefinir
        End Select
    End Function

    Public Enum Signos
        SegunCoordenadas
        Macizo
        Hueco
    End Enum


    ''' <summary>
    ''' One bar as built by CalculaDistanciasArmaduras_m: U, V global and uc, vc local positions in
    ''' contour units, Diametro in section units, Diametro_mm in millimetres and As_cm2 its area.
    ''' </summary>
    Public Structure Armadura
        Public U As Double
        Public V As Double
        Public uc As Double
        Public vc As Double
        Public Diametro As Double
        Public Diametro_mm As Double
        Public As_cm2 As Double
        ''' <summary>
        ''' Distancia desde la fibra superior
        ''' </summary>
        ''' <remarks></remarks>
        Public DistFibraSup_m As Double
        ''' <summary>
        ''' Computed as the bar's U in metres minus the section centroid's U in metres.
        ''' </summary>
        Public SepVerticalG_m As Double
        ''' <summary>
        ''' Which source produced the bar; Dibuja draws only Coordenadas and Perimetral bars.
        ''' </summary>
        Public TipoDef As TipoDefArmado
    End Structure

    ''' <summary>
    ''' Contorno marks bars taken from the circles of a Redondos contour.
    ''' </summary>
    Public Enum TipoDefArmado
        Contorno
        Coordenadas
        Perimetral
    End Enum

End Class
