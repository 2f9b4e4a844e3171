Imports EVROLIN
Imports TallaVik

''' <summary>
''' Modelo de materiales según la instrucción EHE-08: unidades, situaciones de proyecto, tipos de
''' elemento, hormigón, aceros (pasivo, activo y estructural) y fluencia y retracción. ACI08 es la
''' clase hermana para ACI 318-08; Hormigon.vb y Acero.vb son piezas de las clases anidadas.
''' </summary>
Partial Public Class EHE08
#Region "Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "Enumeraciones"
    ''' <summary>
    ''' Situaciones de proyecto. Los cuatro primeros valores siguen el orden de
    ''' RellenaComboTiposSituacion; el resto son otros nombres de los mismos valores.
    ''' </summary>
    Public Enum TiposSituacion
        Persistente
        Transitoria
        Extraordinaria
        Sismo
        EstadoLimiteFisuracion
        PersistenteTransitoria = Persistente
        PersistentesOTransit = Persistente
        Definitiva = Persistente
        AceroVigas = Persistente
        Accidental = Extraordinaria
        ELU_Accidental = Extraordinaria
        SituacionExtraordinaria = Extraordinaria
    End Enum

    ''' <summary>
    ''' Tipos de elemento estructural (cuantías mínimas, recubrimientos, separaciones). Los
    ''' nombres en mayúsculas son los mismos que en minúsculas, VB no distingue. VigasPunta va
    ''' detrás de VigasCentrales y delante de los demás: se compara con &gt;=. Los nombres del final
    ''' son el mismo elemento que el tipo que leen las tablas de cuantías mínimas y toman su valor.
    ''' </summary>
    Public Enum TipoElemento
        NO_DEFINIDO
        Forjados_y_Losas
        Muros
        Jacenas_y_vigas_centradoras_de_grupos_de_pilas
        Vigas_centradoras_de_grupos_de_pilotes
        Soportes
        Pilotes
        Elementos_comprimidos
        PilaresCompleto
        PantallasArmaduraVertical
        PantallasArmaduraHorizontalProximidad
        PantallasArmaduraHorizontalFloja
        VigasCentrales
        VigasPunta
        Viga
        LosaNerv
        LosaMacizaAPiezasLarga
        Nervio_Forjado
        PiezasPrefabricadasTipoNervio
        Brochal
        Capitel
        Placa
        MURO_Horz
        MuroPantalla
        Pantalla
        Zapata
        Zapatas
        ZapataMuro
        ZapBiPil
        CoronacionPilote
        ElementosLineales
        ElementosMacizos
        ArmaduraSuperiorExistente
        ESTRUCTURA_ENTERRADA
        ESTRUCTURA_IN_SITU
        PRETENSADA
        Pilar = Soportes
        Soporte = Soportes
        Losa = Forjados_y_Losas
        Losas = Forjados_y_Losas
        Muro = Muros
        MURO_Vert = Muros
    End Enum

    ''' <summary>
    ''' Nombres de los tipos de elemento para mostrarlos.
    ''' </summary>
    Public Class Elementos
        Public Shared Function DimeNombre(Elemento As TipoElemento) As String
            If Elemento = TipoElemento.NO_DEFINIDO Then Return ""
            Return Elemento.ToString.Replace("_", " ")
        End Function
    End Class

    ''' <summary>
    ''' Magnitud que convierte CalculaUnidades. LONG y Metros son longitudes; Area es Superficie.
    ''' </summary>
    Public Enum TiposUnidades
        Tension
        Longitud
        Densidad
        Fuerza
        Superficie
        Inercia
        Momento
        Area = Superficie
        [LONG] = Longitud
        Metros = Longitud
    End Enum
#End Region

#Region "Unidades"
    ''' <summary>
    ''' Convierte Valor de UdOrigen a UdDestino. Las tensiones son fuerza/longitud² ("N/mm2",
    ''' "kN/m²", "kg/cm2", "MPa"), las densidades fuerza/longitud³ ("kg/m3" con kg como kp),
    ''' las superficies e inercias admiten la unidad de longitud sola ("cm" es cm² o cm⁴). Una
    ''' unidad desconocida devuelve 0, que FUds usa para rechazarla.
    ''' </summary>
    Public Shared Function CalculaUnidades(Tipo As TiposUnidades, Valor As Double, UdOrigen As String, UdDestino As String) As Double
        Try
            Dim FO As Double = FactorUnidad(Tipo, UdOrigen)
            Dim FD As Double = FactorUnidad(Tipo, UdDestino)
            If FO = 0 Or FD = 0 Then Return 0
            Return Valor * FO / FD
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Factor de la unidad respecto a la base N y mm. 0 si no se reconoce.
    ''' </summary>
    Private Shared Function FactorUnidad(Tipo As TiposUnidades, Ud As String) As Double
        If Ud Is Nothing Then Return 0
        Ud = Ud.Trim.Replace("²", "2").Replace("³", "3").Replace("⁴", "4").Replace(" ", "")
        If Ud = "" Then Return 0
        Select Case Tipo
            Case TiposUnidades.Longitud
                Return FactorLongitud(Ud)
            Case TiposUnidades.Fuerza
                Return FactorFuerza(Ud)
            Case TiposUnidades.Superficie
                Return FactorLongitud(QuitaExponente(Ud, "2")) ^ 2
            Case TiposUnidades.Inercia
                Return FactorLongitud(QuitaExponente(Ud, "4")) ^ 4
            Case TiposUnidades.Momento
                Dim P As Integer = Ud.IndexOfAny(New Char() {"·"c, "*"c, "."c})
                If P <= 0 Then Return 0
                Dim A As String = Ud.Substring(0, P), B As String = Ud.Substring(P + 1)
                Dim R As Double = FactorLongitud(A) * FactorFuerza(B)
                If R = 0 Then R = FactorFuerza(A) * FactorLongitud(B)
                Return R
            Case TiposUnidades.Tension
                Select Case Ud.ToUpper
                    Case "MPA" : Return 1
                    Case "KPA" : Return 0.001
                    Case "PA" : Return 0.000001
                    Case "GPA" : Return 1000
                    Case "PSI" : Return 0.00689475729
                    Case "KSI" : Return 6.89475729
                End Select
                Return FactorCociente(Ud, "2", 2)
            Case TiposUnidades.Densidad
                Return FactorCociente(Ud, "3", 3)
        End Select
        Return 0
    End Function
    Private Shared Function QuitaExponente(Ud As String, Exponente As String) As String
        If Ud.EndsWith(Exponente) Then Return Ud.Substring(0, Ud.Length - Exponente.Length)
        Return Ud
    End Function
    Private Shared Function FactorCociente(Ud As String, Exponente As String, Potencia As Integer) As Double
        Dim P As Integer = Ud.IndexOf("/")
        If P <= 0 Then Return 0
        Dim F As Double = FactorFuerza(Ud.Substring(0, P))
        Dim L As Double = FactorLongitud(QuitaExponente(Ud.Substring(P + 1), Exponente))
        If F = 0 Or L = 0 Then Return 0
        Return F / L ^ Potencia
    End Function
    ''' <summary> mm por unidad </summary>
    Private Shared Function FactorLongitud(Ud As String) As Double
        Select Case Ud.Trim.ToLower
            Case "mm" : Return 1
            Case "cm" : Return 10
            Case "dm" : Return 100
            Case "m" : Return 1000
            Case "km" : Return 1000000
            Case "in", "pulg" : Return 25.4
            Case "ft", "pie" : Return 304.8
        End Select
        Return 0
    End Function
    ''' <summary> N por unidad; kg y kp son kilopondios, T y t toneladas fuerza </summary>
    Private Shared Function FactorFuerza(Ud As String) As Double
        Select Case Ud.Trim.ToLower
            Case "n" : Return 1
            Case "kn" : Return 1000
            Case "mn" : Return 1000000
            Case "kg", "kp", "kgf" : Return gl_g
            Case "t", "tn", "tf", "ton" : Return gl_g * 1000
            Case "lb", "lbf" : Return 4.4482216
            Case "kip" : Return 4448.2216
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Formato de presentación según el orden de magnitud: cuantos menos enteros, más
    ''' decimales. Valores muy pequeños en notación científica.
    ''' </summary>
    Public Shared Function DimeFormato(Valor As Double) As String
        Dim A As Double = Math.Abs(Valor)
        Select Case A
            Case 0 : Return "0"
            Case Is >= 1000 : Return "0"
            Case Is >= 100 : Return "0.0"
            Case Is >= 10 : Return "0.00"
            Case Is >= 1 : Return "0.000"
            Case Is >= 0.01 : Return "0.0000"
            Case Is >= 0.0001 : Return "0.000000"
            Case Else : Return "0.000E+00"
        End Select
    End Function
#End Region

#Region "Situaciones"
    ''' <summary>
    ''' Llena el combo en el orden de TiposSituacion y selecciona la primera.
    ''' </summary>
    Public Shared Function RellenaComboTiposSituacion(ByRef Combo As ComboBox) As Boolean
        Try
            Combo.Items.Clear()
            Combo.Items.Add("Persistente")
            Combo.Items.Add("Transitoria")
            Combo.Items.Add("Extraordinaria")
            Combo.Items.Add("Sísmica")
            Combo.SelectedIndex = 0
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Situación del elemento seleccionado; sin selección, persistente.
    ''' </summary>
    Public Shared Function TipoSituacionDelCombo(Combo As ComboBox) As TiposSituacion
        Select Case Combo.SelectedIndex
            Case 1 : Return TiposSituacion.Transitoria
            Case 2 : Return TiposSituacion.Extraordinaria
            Case 3 : Return TiposSituacion.Sismo
            Case Else : Return TiposSituacion.Persistente
        End Select
    End Function
    ''' <summary>
    ''' Las situaciones extraordinaria y sísmica usan los coeficientes accidentales; el estado
    ''' límite de servicio (fisuración) no minora (EHE-08 tabla 15.3).
    ''' </summary>
    Friend Shared Function EsAccidental(Situacion As TiposSituacion) As Boolean
        Return Situacion = TiposSituacion.Extraordinaria Or Situacion = TiposSituacion.Sismo
    End Function
#End Region

#Region "Dominios de deformación"
    ''' <summary>
    ''' Dominio de deformación (1 a 5) de una sección de canto útil D y canto H con la fibra
    ''' neutra a X del borde comprimido: 1 tracción, 2 el acero llega a EpsMax, 3 el acero
    ''' plastifica, 4 no plastifica, 5 toda la sección comprimida.
    ''' </summary>
    Public Shared Function CalculaDominio(X As Double, D As Double, H As Double, ecu As Double, ey As Double, EpsMax As Double) As Integer
        Try
            If X <= 0 Then Return 1
            If X <= ecu * D / (ecu + EpsMax) Then Return 2
            If X <= ecu * D / (ecu + ey) Then Return 3
            If X <= H Then Return 4
            Return 5
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Hormigon"
    ''' <summary>
    ''' Hormigón según EHE-08: resistencias de cálculo (art. 39), diagramas, recubrimientos por
    ''' clase de exposición y vida útil (art. 37) y bloque de texto &lt;HORMIGON&gt;.
    ''' </summary>
    Partial Public Class Hormigon
#Region "Tipos"
        Public Enum Diagramas
            EHE08_Rectangular
            EHE08_ParabolaRectangulo
            EHE98_Rectangular
            EHE98_ParabolaRectangulo
        End Enum
        Public Enum TiposAmbiente
            I
            IIa
            IIb
            IIIa
            IIIb
            IIIc
            IV
        End Enum
        Public Enum TiposAmbEspecificos
            NoEstablecida
            ClaseQa
            ClaseQb
            ClaseQc
            ClaseQd
            ClaseH
            ClaseF
            ClaseE
            Marina
        End Enum
        Public Enum TiposIndicativo
            HormigonEnMasa
            HormigonArmado
            HormigonPretensado
        End Enum
        Public Enum TiposConsistencia
            Seca
            Plastica
            Blanda
            Fluida
            Liquida
        End Enum
        Public Enum TiposControlEjecucion
            Normal
            Intenso
        End Enum
#End Region
#Region "Datos"
        Public Property fck_Nmm2 As Double
        Public Property E_Nmm2 As Double
        Public Property Densidad_kg_m3 As Double
        Public ReadOnly Property Densidad_kN_m3 As Double
            Get
                Return Densidad_kg_m3 * gl_g / 1000.0
            End Get
        End Property
        Public Property GammaC_Persistente As Double = 1.5
        Public Property GammaC_Accidental As Double = 1.3
        ''' <summary> Coeficiente de cansancio, entre 0.85 y 1 </summary>
        Public Property Alfacc As Double = 1
        Public Property Alfact As Double = 1
        Public Property J1 As Double
        Public Property J2 As Double
        Public Property Diagrama As Diagramas
        Public Property HormigonadoVertical As Boolean
        Public Property TMArido As Double
        Public Property Consistencia As TiposConsistencia
        Public Property IndicativoHormigon As TiposIndicativo
        Public Property VidaUtil As Integer
        Public Property EsPrefabricado As Boolean
        Public Property ControlEjecucion As TiposControlEjecucion
        Public Property FijarRecubrimientoManualmente As Boolean
        Public Property AmbClaseGeneral As TiposAmbiente
        Public Property AmbClaseEspecifica As TiposAmbEspecificos
        Public Property FijarRI As Boolean
        Public Property FijarRL As Boolean
        Public Property FijarSH As Boolean
        Public Property FijarSV As Boolean
        Public Property FormulaRI As String
        Public Property FormulaRL As String
        Public Property FormulaSH As String
        Public Property FormulaSV As String

        Private _RecMinimo_mm As Double
        Private _RecMargen_mm As Double

        Public ReadOnly Property AmbClaseGeneralTexto As String
            Get
                Return AmbClaseGeneral.ToString
            End Get
        End Property
        Public ReadOnly Property AmbClaseEspecificaTexto As String
            Get
                Select Case AmbClaseEspecifica
                    Case TiposAmbEspecificos.NoEstablecida : Return ""
                    Case TiposAmbEspecificos.Marina : Return "Marina"
                    Case Else : Return AmbClaseEspecifica.ToString.Replace("Clase", "")
                End Select
            End Get
        End Property
#End Region
#Region "Denominación"
        ''' <summary>
        ''' T-R/C/TM/A, por ejemplo "HA-25/B/20/IIa" o "HA-30/P/20/IIIa+Qa". Devuelve también la
        ''' resistencia mínima para el tipo y la exposición (EHE-08 tabla 37.3.2.b).
        ''' </summary>
        Public Function DimeDenominacion(Optional ByRef FCKMinimo As Double = Nothing) As String
            Try
                Dim Resp As String
                Select Case IndicativoHormigon
                    Case TiposIndicativo.HormigonEnMasa
                        Resp = "HM"
                        FCKMinimo = 20
                    Case TiposIndicativo.HormigonPretensado
                        Resp = "HP"
                        Select Case AmbClaseGeneral
                            Case TiposAmbiente.I, TiposAmbiente.IIa : FCKMinimo = 25
                            Case TiposAmbiente.IIb : FCKMinimo = 30
                            Case Else : FCKMinimo = 35
                        End Select
                    Case Else
                        Resp = "HA"
                        Select Case AmbClaseGeneral
                            Case TiposAmbiente.I, TiposAmbiente.IIa : FCKMinimo = 25
                            Case TiposAmbiente.IIIc : FCKMinimo = 35
                            Case Else : FCKMinimo = 30
                        End Select
                End Select
                Select Case AmbClaseEspecifica
                    Case TiposAmbEspecificos.ClaseQa, TiposAmbEspecificos.ClaseH, TiposAmbEspecificos.ClaseF, TiposAmbEspecificos.ClaseE
                        FCKMinimo = Math.Max(FCKMinimo, 30)
                    Case TiposAmbEspecificos.ClaseQb
                        FCKMinimo = Math.Max(FCKMinimo, If(IndicativoHormigon = TiposIndicativo.HormigonPretensado, 35, 30))
                    Case TiposAmbEspecificos.ClaseQc, TiposAmbEspecificos.ClaseQd
                        FCKMinimo = Math.Max(FCKMinimo, 35)
                End Select
                Resp &= "-" & Format(fck_Nmm2, "")
                Resp &= "/" & "SPBFL".Substring(CInt(Consistencia), 1)
                Resp &= "/" & Format(TMArido, "")
                Resp &= "/" & AmbClaseGeneralTexto
                If AmbClaseEspecificaTexto <> "" Then Resp &= "+" & AmbClaseEspecificaTexto
                Return Resp
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function
        Public ReadOnly Property Denominacion As String
            Get
                Return DimeDenominacion(0)
            End Get
        End Property
        Public ReadOnly Property fckMinimo As Double
            Get
                Dim Resp As Double
                DimeDenominacion(Resp)
                Return Resp
            End Get
        End Property
#End Region
#Region "Resistencias y deformaciones"
        Public ReadOnly Property GammaC(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                If Situacion = TiposSituacion.EstadoLimiteFisuracion Then Return 1
                If EsAccidental(Situacion) Then Return GammaC_Accidental
                Return GammaC_Persistente
            End Get
        End Property
        ''' <summary> fcd = αcc·fck/γc. fck 25, γc 1.5 y αcc 1 dan 16.67 N/mm² </summary>
        Public ReadOnly Property fcd_Nmm2(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                Dim G As Double = GammaC(Situacion)
                If G = 0 Then Return Alfacc * fck_Nmm2
                Return Alfacc * fck_Nmm2 / G
            End Get
        End Property
        Public ReadOnly Property fcd(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                Return fcd_Nmm2(Situacion)
            End Get
        End Property
        Public ReadOnly Property fcm As Double
            Get
                Return fck_Nmm2 + 8
            End Get
        End Property
        ''' <summary> 0.30·fck^(2/3) hasta 50 N/mm², 0.58·fck^(1/2) por encima </summary>
        Public ReadOnly Property fctm As Double
            Get
                If fck_Nmm2 > 50 Then Return 0.58 * fck_Nmm2 ^ 0.5
                Return 0.3 * fck_Nmm2 ^ (2 / 3)
            End Get
        End Property
        Public ReadOnly Property fctk As Double
            Get
                Return 0.7 * fctm
            End Get
        End Property
        Public ReadOnly Property fctd(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                Dim G As Double = GammaC(Situacion)
                If G = 0 Then Return Alfact * fctk
                Return Alfact * fctk / G
            End Get
        End Property
        ''' <summary>
        ''' Resistencia media a flexotracción, canto en mm: max(1.6 − h/1000; 1)·fctm.
        ''' </summary>
        Default Public ReadOnly Property fctmfl(Canto_mm As Double) As Double
            Get
                Return Math.Max(1.6 - Canto_mm / 1000, 1) * fctm
            End Get
        End Property
        ''' <summary> Resistencia de las bielas: 0.60·fcd hasta 60 N/mm², luego (0.90 − fck/200)·fcd ≥ 0.50·fcd </summary>
        Public ReadOnly Property f1cd(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                If fck_Nmm2 <= 60 Then Return 0.6 * fcd_Nmm2(Situacion)
                Return Math.Max(0.9 - fck_Nmm2 / 200, 0.5) * fcd_Nmm2(Situacion)
            End Get
        End Property
        ''' <summary> Módulo secante Ecm = 8500·fcm^(1/3) </summary>
        Public ReadOnly Property Ecm_Nmm2 As Double
            Get
                Return 8500 * fcm ^ (1 / 3)
            End Get
        End Property
        ''' <summary> Módulo inicial E0 = β·Ecm, β = 1.30 − fck/400 ≤ 1.175 </summary>
        Public ReadOnly Property Ec_Nmm2 As Double
            Get
                Return Math.Min(1.3 - fck_Nmm2 / 400, 1.175) * Ecm_Nmm2
            End Get
        End Property
        Public ReadOnly Property eco As Double
            Get
                If fck_Nmm2 <= 50 Or EsEHE98 Then Return 0.002
                Return 0.002 + 0.000085 * (fck_Nmm2 - 50) ^ 0.5
            End Get
        End Property
        Public ReadOnly Property ecu As Double
            Get
                If fck_Nmm2 <= 50 Or EsEHE98 Then Return 0.0035
                Return 0.0026 + 0.0144 * ((100 - fck_Nmm2) / 100) ^ 4
            End Get
        End Property
        ''' <summary> Exponente de la parábola: 2 hasta 50 N/mm² </summary>
        Public ReadOnly Property n_Parabola As Double
            Get
                If fck_Nmm2 <= 50 Or EsEHE98 Then Return 2
                Return 1.4 + 9.6 * ((100 - fck_Nmm2) / 100) ^ 4
            End Get
        End Property
        ''' <summary> Profundidad relativa del bloque rectangular: 0.8 hasta 50 N/mm² </summary>
        Public ReadOnly Property Lambda_DiagramaRectangular As Double
            Get
                If fck_Nmm2 <= 50 Or EsEHE98 Then Return 0.8
                Return 0.8 - (fck_Nmm2 - 50) / 400
            End Get
        End Property
        ''' <summary> Intensidad del bloque rectangular: 1 hasta 50 N/mm² </summary>
        Public ReadOnly Property Eta_DiagramaRectangular As Double
            Get
                If fck_Nmm2 <= 50 Or EsEHE98 Then Return 1
                Return 1 - (fck_Nmm2 - 50) / 200
            End Get
        End Property
        ''' <summary>
        ''' Factor que multiplica fcd en la capacidad mecánica del hormigón: 0.85 en los
        ''' diagramas de la EHE-98, η en los de la EHE-08.
        ''' </summary>
        Public ReadOnly Property CoefMu_Diagrama As Double
            Get
                If EsEHE98 Then Return 0.85
                Return Eta_DiagramaRectangular
            End Get
        End Property
        Private ReadOnly Property EsEHE98 As Boolean
            Get
                Return Diagrama = Diagramas.EHE98_Rectangular Or Diagrama = Diagramas.EHE98_ParabolaRectangulo
            End Get
        End Property
#End Region
#Region "Recubrimientos"
        ''' <summary>
        ''' Recubrimiento mínimo (EHE-08 tabla 37.2.4.1), por clase general, resistencia y vida
        ''' útil de 50 o 100 años; las clases específicas solo lo aumentan. El hormigón en masa
        ''' no lo necesita.
        ''' </summary>
        Private Function CalculaRecMinimo_mm() As Double
            Dim Cien As Boolean = VidaUtil >= 100
            Dim Alta As Boolean = fck_Nmm2 >= 40
            Dim R As Double
            Select Case AmbClaseGeneral
                Case TiposAmbiente.I : R = If(Cien, 25, 15)
                Case TiposAmbiente.IIa : R = If(Alta, If(Cien, 20, 10), If(Cien, 25, 15))
                Case TiposAmbiente.IIb : R = If(Alta, If(Cien, 25, 15), If(Cien, 30, 20))
                Case TiposAmbiente.IIIa : R = If(Alta, If(Cien, 30, 20), If(Cien, 35, 25))
                Case TiposAmbiente.IIIb : R = If(Alta, If(Cien, 35, 25), If(Cien, 40, 30))
                Case TiposAmbiente.IIIc, TiposAmbiente.IV : R = If(Alta, If(Cien, 40, 30), If(Cien, 45, 35))
            End Select
            Select Case AmbClaseEspecifica
                Case TiposAmbEspecificos.ClaseQa : R = Math.Max(R, If(Cien, 55, 40))
                Case TiposAmbEspecificos.ClaseQb, TiposAmbEspecificos.ClaseQc, TiposAmbEspecificos.ClaseQd : R = Math.Max(R, If(Cien, 60, 45))
                Case TiposAmbEspecificos.ClaseH, TiposAmbEspecificos.ClaseF : R = Math.Max(R, If(Alta, If(Cien, 25, 15), If(Cien, 50, 25)))
                Case TiposAmbEspecificos.ClaseE : R = Math.Max(R, If(Alta, If(Cien, 35, 20), If(Cien, 80, 40)))
            End Select
            If IndicativoHormigon = TiposIndicativo.HormigonEnMasa Then R = 0
            Return R
        End Function
        ''' <summary>
        ''' Recubrimiento nominal = mínimo + margen. El margen es 0 mm en prefabricado con control
        ''' intenso, 5 mm in situ con control intenso y 10 mm en los demás casos. Con el
        ''' recubrimiento fijado a mano se devuelven los valores guardados.
        ''' </summary>
        Private Function DimeRecubrimiento_mm() As Double
            If Not FijarRecubrimientoManualmente Then
                _RecMinimo_mm = CalculaRecMinimo_mm()
                If ControlEjecucion = TiposControlEjecucion.Intenso Then
                    _RecMargen_mm = If(EsPrefabricado, 0, 5)
                Else
                    _RecMargen_mm = 10
                End If
            End If
            Return _RecMinimo_mm + _RecMargen_mm
        End Function
        Public Property RecMinimo_mm As Double
            Get
                DimeRecubrimiento_mm()
                Return _RecMinimo_mm
            End Get
            Set(value As Double)
                _RecMinimo_mm = value
            End Set
        End Property
        Public Property RecMargen_mm As Double
            Get
                DimeRecubrimiento_mm()
                Return _RecMargen_mm
            End Get
            Set(value As Double)
                _RecMargen_mm = value
            End Set
        End Property
        Public ReadOnly Property RecNominal_mm As Double
            Get
                Return DimeRecubrimiento_mm()
            End Get
        End Property
        ''' <summary>
        ''' Evalúa una fórmula fijada por el usuario: D es el diámetro en mm, A el árido y RN el
        ''' recubrimiento nominal.
        ''' </summary>
        Private Function EvaluaFormula(Formula As String, Diametro_mm As Double) As Double
            If Formula Is Nothing Then Return 0
            Formula = Formula.Replace("RN", Format(RecNominal_mm))
            Formula = Formula.Replace("D", Format(Diametro_mm))
            Formula = Formula.Replace("A", Format(TMArido))
            Return Formula.A_Double(False)
        End Function
        ''' <summary> Recubrimiento inferior: el mayor del diámetro y del nominal </summary>
        Public Function DimeRI_mm(Diametro_mm As Double) As Double
            If FijarRI Then Return EvaluaFormula(FormulaRI, Diametro_mm)
            Return Math.Max(Diametro_mm, RecNominal_mm)
        End Function
        ''' <summary> Recubrimiento lateral: el mayor del diámetro y del nominal </summary>
        Public Function DimeRL_mm(Diametro_mm As Double) As Double
            If FijarRL Then Return EvaluaFormula(FormulaRL, Diametro_mm)
            Return Math.Max(Diametro_mm, RecNominal_mm)
        End Function
        ''' <summary> Separación horizontal (art. 69.4.1): el mayor de 20 mm, 1.25·árido y el diámetro </summary>
        Public Function DimeSH_mm(Diametro_mm As Double) As Double
            If FijarSH Then Return EvaluaFormula(FormulaSH, Diametro_mm)
            Return Math.Max(Diametro_mm, Math.Max(1.25 * TMArido, 20))
        End Function
        ''' <summary> Separación vertical: como la horizontal; en hormigonado vertical, 0.8·árido </summary>
        Public Function DimeSV_mm(Diametro_mm As Double) As Double
            If FijarSV Then Return EvaluaFormula(FormulaSV, Diametro_mm)
            If HormigonadoVertical Then Return Math.Max(Diametro_mm, Math.Max(0.8 * TMArido, 20))
            Return Math.Max(Diametro_mm, Math.Max(1.25 * TMArido, 20))
        End Function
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
        ''' Redondos que caben en una fila: ancho en m, diámetros en mm, recubrimiento en cm. Igual
        ''' que ACI08.Hormigon.DimeNumeroRedondosFila.
        ''' </summary>
        Public Function DimeNumeroRedondosFila(AnchoSeccion_m As Double, ByRef DL_mm As Double, ByRef DCerco_mm As Double, Optional RLPrefijado_cm As Double = 0) As Integer
            Try
                Dim RL As Double = If(RLPrefijado_cm = 0, DimeRL_cm(DL_mm), RLPrefijado_cm)
                Dim SepH As Double = DimeSH_cm(DL_mm)
                If DL_mm / 10 + SepH = 0 Then Return 0
                Return CInt(Math.Floor((AnchoSeccion_m * 100 - 2 * RL - 2 * DCerco_mm / 10 + SepH) / (DL_mm / 10 + SepH)))
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
#End Region
#Region "Diagramas"
        ''' <summary>
        ''' Profundidad de la zona comprimida: λ·x en los rectangulares, x en los de parábola,
        ''' limitada al canto.
        ''' </summary>
        Public ReadOnly Property X_ParteComprimida(CantoH As Double, X_FibraNeutra As Double) As Double
            Get
                If X_FibraNeutra <= 0 Then Return 0
                Select Case Diagrama
                    Case Diagramas.EHE08_Rectangular, Diagramas.EHE98_Rectangular
                        Return Math.Min(Lambda_DiagramaRectangular * X_FibraNeutra, CantoH)
                    Case Else
                        Return Math.Min(X_FibraNeutra, CantoH)
                End Select
            End Get
        End Property
        ''' <summary>
        ''' Tensión (N/mm², compresión positiva) de una fibra a X_Fibra del borde comprimido con
        ''' acortamiento Deformacion. Fuera de la zona comprimida o en tracción, 0. Pasado ecu se
        ''' marca la rotura y, con CeroSiRompe, se devuelve 0.
        ''' </summary>
        Public Function TensionEnFibra_Nmm2(CeroSiRompe As Boolean, CantoH As Double, X_ZonaComprimida As Double, X_Fibra As Double, Deformacion As Double,
                                            Optional Situacion As TiposSituacion = TiposSituacion.Persistente, Optional UsarResistenciasCaracteristicas As Boolean = False,
                                            Optional ByRef RespRompe As Boolean = False) As Double
            Try
                RespRompe = False
                If X_Fibra < 0 Or X_Fibra > X_ZonaComprimida Then Return 0
                If Deformacion <= 0 Then Return 0
                If Deformacion > ecu Then
                    RespRompe = True
                    If CeroSiRompe Then Return 0
                End If
                Dim f As Double = If(UsarResistenciasCaracteristicas, Alfacc * fck_Nmm2, fcd_Nmm2(Situacion))
                Select Case Diagrama
                    Case Diagramas.EHE08_Rectangular
                        Return Eta_DiagramaRectangular * f
                    Case Diagramas.EHE98_Rectangular, Diagramas.EHE98_ParabolaRectangulo
                        f *= 0.85
                        If Diagrama = Diagramas.EHE98_Rectangular Or Deformacion >= eco Then Return f
                        Return f * (1 - (1 - Deformacion / eco) ^ 2)
                    Case Else
                        If Deformacion >= eco Then Return f
                        Return f * (1 - (1 - Deformacion / eco) ^ n_Parabola)
                End Select
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return 0
            End Try
        End Function
        ''' <summary>
        ''' Curvatura última para la fibra neutra a XFN (positiva hacia abajo desde el borde
        ''' superior). Rige el acero (esu en el canto útil), el hormigón (ecu en Xmin) o, con toda
        ''' la sección comprimida, eco en el punto (ecu − eco)/ecu del canto. DefLimiteTraccion,
        ''' si no es 0, limita el alargamiento de la cara traccionada cuando no hay acero; las
        ''' presolicitaciones de las caras consumen parte de las deformaciones límite.
        ''' </summary>
        Public Shared Function CurvaturaUltima(XFN As Double, Canto As Double, CantoUtil As Double, Xmin As Double, XMax As Double, ecu As Double, eco As Double, esu As Double,
                                               Optional DefLimiteTraccionHormigon As Double = 0, Optional DefPresolicitacionFibraSup As Double = 0,
                                               Optional DefPresolicitacionFibraInf As Double = 0) As Double
            Try
                Dim EpsU As Double = esu
                If DefLimiteTraccionHormigon > 0 And (CantoUtil = 0 Or esu = 0) Then EpsU = DefLimiteTraccionHormigon
                If DefPresolicitacionFibraInf > 0 Then EpsU -= DefPresolicitacionFibraInf
                Dim EcuR As Double = ecu
                If DefPresolicitacionFibraSup < 0 Then EcuR += DefPresolicitacionFibraSup
                If XFN <= XMax Then
                    Dim Fondo As Double = If(CantoUtil <> 0 And CantoUtil > XFN, CantoUtil, XMax)
                    Dim XLim As Double = Xmin + EcuR * (Fondo - Xmin) / (EcuR + EpsU)
                    If XFN <= XLim Then
                        If Fondo - XFN = 0 Then Return 0
                        Return EpsU / (Fondo - XFN)
                    End If
                    If XFN - Xmin = 0 Then Return 0
                    Return EcuR / (XFN - Xmin)
                End If
                If XFN > 999 * Canto Then Return 0
                If ecu = 0 Then Return 0
                Dim Pos As Double = Xmin + (ecu - eco) / ecu * (XMax - Xmin)
                If XFN - Pos = 0 Then Return 0
                Return eco / (XFN - Pos)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary> Atajo con el ecu y eco de este hormigón </summary>
        Public Function CurvaturaUltima(XFN As Double, Canto As Double, CantoUtil As Double, Xmin As Double, Xmax As Double, esu As Double) As Double
            Return CurvaturaUltima(XFN, Canto, CantoUtil, Xmin, Xmax, ecu, eco, esu)
        End Function
#End Region
#Region "Clonar / Copiar"
        Public Function Clonar() As Hormigon
            Dim Clon As New Hormigon
            If Copiar(Me, Clon) Then Return Clon
            Return Nothing
        End Function
        Public Shared Function Copiar(Origen As Hormigon, Destino As Hormigon) As Boolean
            Try
                If Origen Is Nothing Or Destino Is Nothing Then Return False
                With Destino
                    .fck_Nmm2 = Origen.fck_Nmm2
                    .E_Nmm2 = Origen.E_Nmm2
                    .Densidad_kg_m3 = Origen.Densidad_kg_m3
                    .GammaC_Persistente = Origen.GammaC_Persistente
                    .GammaC_Accidental = Origen.GammaC_Accidental
                    .Alfacc = Origen.Alfacc
                    .Alfact = Origen.Alfact
                    .J1 = Origen.J1
                    .J2 = Origen.J2
                    .Diagrama = Origen.Diagrama
                    .HormigonadoVertical = Origen.HormigonadoVertical
                    .TMArido = Origen.TMArido
                    .Consistencia = Origen.Consistencia
                    .IndicativoHormigon = Origen.IndicativoHormigon
                    .VidaUtil = Origen.VidaUtil
                    .EsPrefabricado = Origen.EsPrefabricado
                    .ControlEjecucion = Origen.ControlEjecucion
                    .AmbClaseGeneral = Origen.AmbClaseGeneral
                    .AmbClaseEspecifica = Origen.AmbClaseEspecifica
                    .FijarRecubrimientoManualmente = Origen.FijarRecubrimientoManualmente
                    .RecMinimo_mm = Origen.RecMinimo_mm
                    .RecMargen_mm = Origen.RecMargen_mm
                    .FijarRI = Origen.FijarRI
                    .FijarRL = Origen.FijarRL
                    .FijarSH = Origen.FijarSH
                    .FijarSV = Origen.FijarSV
                    .FormulaRI = Origen.FormulaRI
                    .FormulaRL = Origen.FormulaRL
                    .FormulaSH = Origen.FormulaSH
                    .FormulaSV = Origen.FormulaSV
                End With
                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function
#End Region
#Region "Imprimir / Grabar / Leer"
        Public Function Imprimir() As String()
            Return Imprimir(TiposSituacion.Persistente)
        End Function
        ''' <summary>
        ''' Líneas del informe: denominación, fck, γc, fcd, fctm y Ecm.
        ''' </summary>
        Public Function Imprimir(Situacion As TiposSituacion) As String()
            Try
                Dim Pos As Integer = 23
                Dim Resp(4) As String
                Resp(0) = ""
                Resp(1) = "     " & My.Resources.UserMsg.Hormigon & "    '" & Denominacion & "'"
                Resp(2) = "              " & ("fck =" & Format(fck_Nmm2, "0.00").STR_PonEspacios(10, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False) &
                          ("Gamma =" & Format(GammaC(Situacion), "0.00").STR_PonEspacios(8, True, False)).STR_PonEspacios(Pos, False, False) &
                          ("fcd =" & Format(fcd_Nmm2(Situacion), "0.00").STR_PonEspacios(8, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False)
                Resp(3) = "              " & ("fctm =" & Format(fctm, "0.00").STR_PonEspacios(9, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False) &
                          ("Ecm =" & Format(Ecm_Nmm2, "0").STR_PonEspacios(9, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False)
                Resp(4) = ""
                Return Resp
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Bloque &lt;HORMIGON&gt; con una línea "- clave=valor" por dato, siempre con punto
        ''' decimal. Lo lee Leer y ColMateriales.
        ''' </summary>
        Public Function Grabar() As String
            Try
                Dim Mas As String = "<HORMIGON>"
                Mas &= vbCrLf & "- Denominacion=" & Denominacion
                Mas &= vbCrLf & "- fck(N/mm2)=" & fck_Nmm2.ToString
                Mas &= vbCrLf & "- E(N/mm2)=" & E_Nmm2.ToString
                Mas &= vbCrLf & "- Densidad(kg/m3)=" & Densidad_kg_m3.ToString
                Mas &= vbCrLf & "- GammaC=" & GammaC_Persistente.ToString
                Mas &= vbCrLf & "- GammaC_acc=" & GammaC_Accidental.ToString
                Mas &= vbCrLf & "- Alfacc=" & Alfacc.ToString
                Mas &= vbCrLf & "- Alfact=" & Alfact.ToString
                Mas &= vbCrLf & "- Indicativo=" & IndicativoHormigon.ToString
                Mas &= vbCrLf & "- Consistencia=" & Consistencia.ToString
                Mas &= vbCrLf & "- Arido=" & TMArido.ToString
                Mas &= vbCrLf & "- Clase_general=" & AmbClaseGeneral.ToString
                Mas &= vbCrLf & "- Clase_especifica=" & AmbClaseEspecifica.ToString
                Mas &= vbCrLf & "- Vida_util=" & VidaUtil.ToString
                Mas &= vbCrLf & "- Control=" & ControlEjecucion.ToString
                Mas &= vbCrLf & "- Tipo_ejecucion=" & If(EsPrefabricado, "Prefabricado", "In_situ")
                If HormigonadoVertical Then Mas &= vbCrLf & "- Hormigonado_vertical=S"
                If FijarRecubrimientoManualmente Then
                    Mas &= vbCrLf & "- RecNominalManual=S"
                    Mas &= vbCrLf & "- RecMinimo_mm=" & RecMinimo_mm.ToString
                    Mas &= vbCrLf & "- RecMargen_mm=" & RecMargen_mm.ToString
                Else
                    Mas &= vbCrLf & "- RecNominalManual=N"
                End If
                If FijarRI Then Mas &= vbCrLf & "- RecInferior=" & FormulaRI
                If FijarRL Then Mas &= vbCrLf & "- RecLateral=" & FormulaRL
                If FijarSH Then Mas &= vbCrLf & "- SepHorizontal=" & FormulaSH
                If FijarSV Then Mas &= vbCrLf & "- SepVertical=" & FormulaSV
                Mas &= vbCrLf & "- J1=" & J1.ToString
                Mas &= vbCrLf & "- J2=" & J2.ToString
                Mas &= vbCrLf & "- Diagrama=" & Diagrama.ToString
                Mas &= vbCrLf & "</HORMIGON>"
                If gl_SepDec <> "." Then Mas = Mas.Replace(gl_SepDec, ".")
                Return Mas
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Lee desde LineaInicial el bloque &lt;HORMIGON&gt;; LineaFinal es la línea del cierre.
        ''' True si se encontró la apertura. Las claves desconocidas se saltan.
        ''' </summary>
        Public Function Leer(Lineas As String(), Optional LineaInicial As Integer = 0, Optional ByRef LineaFinal As Integer = 0) As Boolean
            Try
                Dim Inicial_OK As Boolean = False
                FijarRI = False : FijarRL = False : FijarSH = False : FijarSV = False
                For N As Integer = LineaInicial To Lineas.GetUpperBound(0)
                    Dim Linea As String = Lineas(N)
                    If Linea Is Nothing Then Linea = ""
                    Linea = Linea.Trim
                    If Linea = "" Then Continue For
                    If Not Inicial_OK Then
                        If Linea = "<HORMIGON>" Then Inicial_OK = True
                        Continue For
                    End If
                    If Linea = "</HORMIGON>" Then
                        LineaFinal = N
                        Exit For
                    End If
                    Dim Var As String = EVROLIN.Datos.VCad(Linea, "=")
                    If Var.StartsWith("-") Then Var = Var.Substring(1).Trim
                    Dim Txt As String = Linea.Trim
                    If gl_SepDec <> "." Then Linea = Linea.Replace(".", gl_SepDec)
                    Select Case Var
                        Case "fck(N/mm2)" : fck_Nmm2 = Linea.A_Double(False)
                        Case "E(N/mm2)" : E_Nmm2 = Linea.A_Double(False)
                        Case "Densidad(kg/m3)" : Densidad_kg_m3 = Linea.A_Double(False)
                        Case "GammaC" : GammaC_Persistente = Linea.A_Double(False)
                        Case "GammaC_acc" : GammaC_Accidental = Linea.A_Double(False)
                        Case "Alfacc" : Alfacc = Linea.A_Double(False)
                        Case "Alfact" : Alfact = Linea.A_Double(False)
                        Case "Indicativo" : [Enum].TryParse(Txt, IndicativoHormigon)
                        Case "Consistencia" : [Enum].TryParse(Txt, Consistencia)
                        Case "Arido" : TMArido = Linea.A_Double(False)
                        Case "Clase_general" : [Enum].TryParse(Txt, AmbClaseGeneral)
                        Case "Clase_especifica" : [Enum].TryParse(Txt, AmbClaseEspecifica)
                        Case "Vida_util" : VidaUtil = CInt(Linea.A_Double(False))
                        Case "Control" : [Enum].TryParse(Txt, ControlEjecucion)
                        Case "Tipo_ejecucion" : EsPrefabricado = (Txt = "Prefabricado")
                        Case "Hormigonado_vertical" : HormigonadoVertical = (Txt = "S")
                        Case "RecNominalManual" : FijarRecubrimientoManualmente = (Txt = "S")
                        Case "RecMinimo_mm" : RecMinimo_mm = Linea.A_Double(False)
                        Case "RecMargen_mm" : RecMargen_mm = Linea.A_Double(False)
                        Case "RecInferior" : FijarRI = True : FormulaRI = Txt
                        Case "RecLateral" : FijarRL = True : FormulaRL = Txt
                        Case "SepHorizontal" : FijarSH = True : FormulaSH = Txt
                        Case "SepVertical" : FijarSV = True : FormulaSV = Txt
                        Case "J1" : J1 = Linea.A_Double(False)
                        Case "J2" : J2 = Linea.A_Double(False)
                        Case "Diagrama" : [Enum].TryParse(Txt, Diagrama)
                    End Select
                Next
                Return Inicial_OK
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
#End Region
#Region "Constructor"
        ''' <summary>
        ''' HA-25/B/20/I, vida útil 50 años, control normal, parábola-rectángulo de la EHE-08.
        ''' E es el módulo secante Ecm de fck 25.
        ''' </summary>
        Public Sub New()
            fck_Nmm2 = 25
            TMArido = 20
            VidaUtil = 50
            Consistencia = TiposConsistencia.Blanda
            IndicativoHormigon = TiposIndicativo.HormigonArmado
            AmbClaseGeneral = TiposAmbiente.I
            AmbClaseEspecifica = TiposAmbEspecificos.NoEstablecida
            ControlEjecucion = TiposControlEjecucion.Normal
            Diagrama = Diagramas.EHE08_ParabolaRectangulo
            Densidad_kg_m3 = 2500
            J1 = 2.2
            J2 = 1
            E_Nmm2 = Math.Round(Ecm_Nmm2)
        End Sub
#End Region
    End Class
#End Region

#Region "Aceros"
    ''' <summary>
    ''' Acero: base común de la armadura pasiva, la activa y el acero estructural. Las
    ''' deformaciones son positivas en tracción.
    ''' </summary>
    Partial Public Class Acero
        Public Enum Diagramas
            ElastoPlastico
            RigidoPlastico
        End Enum
        Public Property fyk_Nmm2 As Double
        Public Property GammaS_Persistente As Double = 1.15
        Public Property GammaS_Accidental As Double = 1
        Public Property Es_Nmm2 As Double = 200000
        Public Property EpsMax As Double = 0.01
        ''' <summary> Relación fmax/fy característica </summary>
        Public Property CoefFmaxFy As Double = 1.05
        Public Property Diagrama As Diagramas
        ''' <summary> Prefijo de la designación: "B" (pasiva), "Y" (activa), "S" (estructural) </summary>
        Protected Prefijo As String = "B"
        Protected Sufijo As String = "S"
        Protected Etiqueta As String = "Acero"
        Protected Etiqueta_Texto As String = "<ACERO>"

        Public ReadOnly Property Denominacion(Optional Completa As Boolean = True) As String
            Get
                If Completa Then Return Prefijo & " " & Format(fyk_Nmm2, "0") & " " & Sufijo
                Return Prefijo & Format(fyk_Nmm2, "0") & Sufijo
            End Get
        End Property
        Public ReadOnly Property GammaS(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                If Situacion = TiposSituacion.EstadoLimiteFisuracion Then Return 1
                If EsAccidental(Situacion) Then Return GammaS_Accidental
                Return GammaS_Persistente
            End Get
        End Property
        Public ReadOnly Property fyd_Nmm2(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                Dim G As Double = GammaS(Situacion)
                If G = 0 Then Return fyk_Nmm2
                Return fyk_Nmm2 / G
            End Get
        End Property
        Public ReadOnly Property Fyd(Situacion As TiposSituacion) As Double
            Get
                Return fyd_Nmm2(Situacion)
            End Get
        End Property
        ''' <summary> Resistencia de cálculo en compresión: fyd ≤ 400 N/mm² (art. 40.5) </summary>
        Public ReadOnly Property fycd(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                Return Math.Min(fyd_Nmm2(Situacion), 400)
            End Get
        End Property
        ''' <summary> Resistencia de cálculo de la armadura transversal: fyd ≤ 400 N/mm² </summary>
        Public ReadOnly Property fytd_Nmm2(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                Return Math.Min(fyd_Nmm2(Situacion), 400)
            End Get
        End Property
        Public ReadOnly Property fymaxk_Nmm2 As Double
            Get
                Return fyk_Nmm2 * CoefFmaxFy
            End Get
        End Property
        ''' <summary> Deformación de plastificación fyd/Es </summary>
        Public ReadOnly Property ey(Optional Situacion As TiposSituacion = TiposSituacion.Persistente) As Double
            Get
                If Es_Nmm2 = 0 Then Return 0
                Return fyd_Nmm2(Situacion) / Es_Nmm2
            End Get
        End Property
        ''' <summary>
        ''' Tensión (N/mm², positiva en tracción) para la deformación dada. Elastoplástico: Es·ε
        ''' hasta ±fyd; rígido-plástico: ±fyd. Pasado EpsMax se marca la rotura y, con
        ''' CeroSiRompe, se devuelve 0.
        ''' </summary>
        Public Function Tension_Nmm2(Situacion As TiposSituacion, CeroSiRompe As Boolean, Deformacion As Double, Optional ByRef RespRompe As Boolean = False,
                                     Optional UsarResistenciasCaracteristicas As Boolean = False) As Double
            Try
                RespRompe = False
                If EpsMax > 0 And Math.Abs(Deformacion) > EpsMax Then
                    RespRompe = True
                    If CeroSiRompe Then Return 0
                End If
                Dim f As Double = If(UsarResistenciasCaracteristicas, fyk_Nmm2, fyd_Nmm2(Situacion))
                If Deformacion = 0 Then Return 0
                If Diagrama = Diagramas.RigidoPlastico Then Return Math.Sign(Deformacion) * f
                Return Math.Sign(Deformacion) * Math.Min(Math.Abs(Deformacion) * Es_Nmm2, f)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return 0
            End Try
        End Function
        ''' <summary> La misma tensión en T/cm² (1 T/cm² = 98.0665 N/mm²) </summary>
        Public Function Tension_Tcm2(Situacion As TiposSituacion, CeroSiRompe As Boolean, Deformacion As Double, Optional ByRef RespRompe As Boolean = False,
                                     Optional UsarResistenciasCaracteristicas As Boolean = False) As Double
            Return Tension_Nmm2(Situacion, CeroSiRompe, Deformacion, RespRompe, UsarResistenciasCaracteristicas) / 98.0665
        End Function
        ''' <summary>
        ''' Curvatura última de una pieza de acero entre las profundidades UMin y UMax con la fibra
        ''' neutra a XFN: la cara más alejada llega a EpsMax. Predeformacion (pretensado) y las
        ''' presolicitaciones de las caras consumen parte del alargamiento.
        ''' </summary>
        Public Function CurvaturaUltima(XFN As Double, UMin As Double, UMax As Double, Predeformacion As Double,
                                        Optional DefPresolicitacionFibraSup As Double = 0, Optional DefPresolicitacionFibraInf As Double = 0) As Double
            Try
                Dim EpsT As Double = EpsMax - Predeformacion - Math.Max(DefPresolicitacionFibraInf, 0)
                Dim EpsC As Double = EpsMax + Predeformacion + Math.Min(DefPresolicitacionFibraSup, 0)
                Dim K As Double = 0
                If UMax > XFN Then K = EpsT / (UMax - XFN)
                If XFN > UMin Then
                    Dim K2 As Double = EpsC / (XFN - UMin)
                    If K = 0 Or K2 < K Then K = K2
                End If
                Return K
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function

        Public Function Imprimir(Situacion As TiposSituacion) As String()
            Try
                Dim Pos As Integer = 23
                Dim Resp(2) As String
                Resp(0) = "     " & Etiqueta & "    '" & Denominacion & "'"
                Resp(1) = "              " & ("fyk =" & Format(fyk_Nmm2, "0.00").STR_PonEspacios(10, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False) &
                          ("Gamma =" & Format(GammaS(Situacion), "0.00").STR_PonEspacios(8, True, False)).STR_PonEspacios(Pos, False, False) &
                          ("fyd =" & Format(fyd_Nmm2(Situacion), "0.00").STR_PonEspacios(8, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False) &
                          ("Es =" & Format(Es_Nmm2, "0").STR_PonEspacios(9, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False)
                Resp(2) = ""
                Return Resp
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Con Aci = True solo se imprimen fy y Es, sin coeficientes parciales.
        ''' </summary>
        Public Function Imprimir(Aci As Boolean) As String()
            If Not Aci Then Return Imprimir(TiposSituacion.Persistente)
            Dim Pos As Integer = 23
            Dim Resp(2) As String
            Resp(0) = "     " & Etiqueta & "    '" & Denominacion & "'"
            Resp(1) = "              " & ("fy =" & Format(fyk_Nmm2, "0.00").STR_PonEspacios(10, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False) &
                      ("Es =" & Format(Es_Nmm2, "0").STR_PonEspacios(9, True, False) & " N/mm²").STR_PonEspacios(Pos, False, False)
            Resp(2) = ""
            Return Resp
        End Function

        ''' <summary> Bloque &lt;ACERO&gt;, una línea "- clave=valor" por dato </summary>
        Public Function Grabar() As String
            Dim Mas As String = "<ACERO>"
            Mas &= vbCrLf & "- Denominacion=" & Denominacion
            Mas &= vbCrLf & "- fyk(N/mm2)=" & fyk_Nmm2.ToString
            Mas &= vbCrLf & "- GammaS=" & GammaS_Persistente.ToString
            Mas &= vbCrLf & "- GammaS_acc=" & GammaS_Accidental.ToString
            Mas &= vbCrLf & "- Es(N/mm2)=" & Es_Nmm2.ToString
            Mas &= vbCrLf & "- EpsMax=" & EpsMax.ToString
            Mas &= vbCrLf & "- fmax/fy=" & CoefFmaxFy.ToString
            Mas &= vbCrLf & "- Diagrama=" & Diagrama.ToString
            Mas &= vbCrLf & "</ACERO>"
            If gl_SepDec <> "." Then Mas = Mas.Replace(gl_SepDec, ".")
            Return Mas
        End Function
        Public Function Leer(Lineas As String(), Optional LineaInicial As Integer = 0, Optional ByRef LineaFinal As Integer = 0) As Boolean
            Try
                Dim Inicial_OK As Boolean = False
                For N As Integer = LineaInicial To Lineas.GetUpperBound(0)
                    Dim Linea As String = Lineas(N)
                    If Linea Is Nothing Then Linea = ""
                    Linea = Linea.Trim
                    If Linea = "" Then Continue For
                    If Not Inicial_OK Then
                        If Linea = "<ACERO>" Then Inicial_OK = True
                        Continue For
                    End If
                    If Linea = "</ACERO>" Then
                        LineaFinal = N
                        Exit For
                    End If
                    Dim Var As String = EVROLIN.Datos.VCad(Linea, "=")
                    If Var.StartsWith("-") Then Var = Var.Substring(1).Trim
                    Dim Txt As String = Linea.Trim
                    If gl_SepDec <> "." Then Linea = Linea.Replace(".", gl_SepDec)
                    Select Case Var
                        Case "fyk(N/mm2)" : fyk_Nmm2 = Linea.A_Double(False)
                        Case "GammaS" : GammaS_Persistente = Linea.A_Double(False)
                        Case "GammaS_acc" : GammaS_Accidental = Linea.A_Double(False)
                        Case "Es(N/mm2)" : Es_Nmm2 = Linea.A_Double(False)
                        Case "EpsMax" : EpsMax = Linea.A_Double(False)
                        Case "fmax/fy" : CoefFmaxFy = Linea.A_Double(False)
                        Case "Diagrama" : [Enum].TryParse(Txt, Diagrama)
                    End Select
                Next
                Return Inicial_OK
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
        Protected Sub CopiarEn(Destino As Acero)
            With Destino
                .fyk_Nmm2 = fyk_Nmm2
                .GammaS_Persistente = GammaS_Persistente
                .GammaS_Accidental = GammaS_Accidental
                .Es_Nmm2 = Es_Nmm2
                .EpsMax = EpsMax
                .CoefFmaxFy = CoefFmaxFy
                .Diagrama = Diagrama
            End With
        End Sub
    End Class

    ''' <summary> Armadura pasiva, B 500 S por defecto </summary>
    Public Class AceroPasivo
        Inherits Acero
        Public Sub New()
            fyk_Nmm2 = 500
            Etiqueta = "Acero pasivo"
        End Sub
        Public Function Clonar_AceroPasivo() As AceroPasivo
            Dim R As New AceroPasivo
            CopiarEn(R)
            Return R
        End Function
    End Class

    ''' <summary> Armadura activa, Y 1860 S7 (fp0.1k 1674 N/mm², Es 195000) por defecto </summary>
    Public Class AceroActivo
        Inherits Acero
        Public Sub New()
            fyk_Nmm2 = 1674
            CoefFmaxFy = 1860 / 1674
            Es_Nmm2 = 195000
            Prefijo = "Y"
            Sufijo = "S7"
            Etiqueta = "Acero activo"
        End Sub
        Public Function Clonar_AceroActivo() As AceroActivo
            Dim R As New AceroActivo
            CopiarEn(R)
            Return R
        End Function
    End Class

    ''' <summary> Acero estructural, S 275 con γM0 = 1.05 y Es 210000 por defecto </summary>
    Public Class AceroE
        Inherits Acero
        Public Sub New()
            fyk_Nmm2 = 275
            GammaS_Persistente = 1.05
            Es_Nmm2 = 210000
            EpsMax = 0.025
            CoefFmaxFy = 410 / 275
            Prefijo = "S"
            Sufijo = ""
            Etiqueta = "Acero estructural"
        End Sub
        Public Function Clonar_AE() As AceroE
            Dim R As New AceroE
            CopiarEn(R)
            Return R
        End Function
    End Class
#End Region

#Region "Fluencia"
    ''' <summary>
    ''' Fluencia y retracción del hormigón: coeficiente de fluencia φ(t,t0) = βa(t0) +
    ''' φd·βd(t−t0) + φf1·φf2·[βf(t) − βf(t0)] y retracción εcs(t,ts) = εcs1·εcs2·[βs(t) − βs(ts)],
    ''' en función de la humedad relativa y del espesor ficticio e = λ·2·A/u. Edades en días,
    ''' área en m², perímetro en m. La pantalla es FFluencia.
    ''' </summary>
    Public Class Fluencia
        Public Property TCalculo As Double = 10000
        Public Property TIniFluencia As Double = 28
        Public Property TIniRetraccion As Double = 7
        Public Property Humedad As Double = 70
        Public Property AreaSeccion As Double = 0.15
        Public Property Perimetro As Double = 1.6

        ''' <summary> Interpolación lineal en una tabla (x creciente) </summary>
        Private Shared Function Interpola(x As Double, Xs As Double(), Ys As Double()) As Double
            If x <= Xs(0) Then Return Ys(0)
            For I As Integer = 1 To Xs.Length - 1
                If x <= Xs(I) Then Return Ys(I - 1) + (Ys(I) - Ys(I - 1)) * (x - Xs(I - 1)) / (Xs(I) - Xs(I - 1))
            Next
            Return Ys(Ys.Length - 1)
        End Function
        Private Shared ReadOnly HR As Double() = {40, 70, 90, 100}
        ''' <summary> Coeficiente λ del espesor ficticio según la humedad </summary>
        Private Shared Function Lambda(H As Double) As Double
            Return Interpola(H, HR, New Double() {1, 1.5, 5, 30})
        End Function
        ''' <summary> Resistencia relativa f(t)/f∞ a la edad t (cemento normal) </summary>
        Private Shared Function fRelativa(t As Double) As Double
            If t <= 0 Then Return 0
            Return Math.Exp(-0.25 * Math.Sqrt(28 / t))
        End Function
        ''' <summary> Evolución de la deformación diferida plástica, espesor ficticio en cm </summary>
        Private Shared Function BetaF(t As Double, e_cm As Double) As Double
            If t <= 0 Then Return 0
            Dim B As Double = 150 + 15 * e_cm
            Return (t / (t + B)) ^ 0.5
        End Function
        ''' <summary> Evolución de la retracción, espesor ficticio en cm </summary>
        Private Shared Function BetaS(t As Double, e_cm As Double) As Double
            If t <= 0 Then Return 0
            Return (t / (t + 0.035 * (e_cm * 10) ^ 2)) ^ 0.5
        End Function

        ''' <summary>
        ''' Calcula con los datos de la clase. Devuelve φ, ε, λ (l), el espesor ficticio en m (h),
        ''' f(t0)/f∞ (fs), βa (b1), φd·βd (b2), φf1·φf2·[βf(t) − βf(t0)] (b3), εcs1 (bd), εcs2
        ''' (bf) y βs(t) (b0), βs(ts) (b0s).
        ''' </summary>
        Public Function Calcular(ByRef fi As Double, ByRef eps As Double, ByRef l As Double, ByRef h As Double, ByRef fs As Double,
                                 ByRef b1 As Double, ByRef b2 As Double, ByRef b3 As Double, ByRef bd As Double, ByRef bf As Double,
                                 ByRef b0 As Double, ByRef b0s As Double) As Boolean
            Try
                Dim Hum As Double = Math.Max(0, Math.Min(100, Humedad))
                l = Lambda(Hum)
                h = If(Perimetro > 0, l * 2 * AreaSeccion / Perimetro, 0)
                Dim e_cm As Double = h * 100
                fs = fRelativa(TIniFluencia)
                b1 = 0.8 * (1 - fs)
                Dim Tau As Double = Math.Max(0, TCalculo - TIniFluencia)
                b2 = 0.4 * Tau / (Tau + 70)
                Dim Fi1 As Double = Interpola(Hum, HR, New Double() {3, 2, 1, 0.8})
                Dim Fi2 As Double = Interpola(e_cm, New Double() {5, 10, 20, 40, 80, 160}, New Double() {1.9, 1.7, 1.5, 1.35, 1.25, 1.2})
                b3 = Fi1 * Fi2 * Math.Max(0, BetaF(TCalculo, e_cm) - BetaF(TIniFluencia, e_cm))
                fi = b1 + b2 + b3
                bd = Interpola(Hum, HR, New Double() {-0.00052, -0.00032, -0.00013, 0.0001})
                bf = Interpola(e_cm, New Double() {10, 20, 40, 80, 160}, New Double() {1, 0.95, 0.85, 0.75, 0.7})
                b0 = BetaS(TCalculo, e_cm)
                b0s = BetaS(TIniRetraccion, e_cm)
                eps = bd * bf * (b0 - b0s)
                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Coeficiente de fluencia; los argumentos distintos de 0 sustituyen a la edad de
        ''' cálculo, la de carga, la humedad y el área de la clase.
        ''' </summary>
        Public Function CalcularFluencia(t As Double, t0 As Double, HumedadRelativa As Double, Area_m2 As Double) As Double
            If t <> 0 Then TCalculo = t
            If t0 <> 0 Then TIniFluencia = t0
            If HumedadRelativa <> 0 Then Humedad = HumedadRelativa
            If Area_m2 <> 0 Then AreaSeccion = Area_m2
            Dim fi, eps, l, h, fs, b1, b2, b3, bd, bf, b0, b0s As Double
            Calcular(fi, eps, l, h, fs, b1, b2, b3, bd, bf, b0, b0s)
            Return fi
        End Function
        ''' <summary> Informe de los datos y resultados en el editor SelraTra </summary>
        Public Function Imprimir() As Boolean
            Try
                Dim fi, eps, l, h, fs, b1, b2, b3, bd, bf, b0, b0s As Double
                Calcular(fi, eps, l, h, fs, b1, b2, b3, bd, bf, b0, b0s)
                Dim Ed As New SelraTra.ClassSelraTra
                Ed.IniciarEditor()
                Ed.AgregarLinea("  FLUENCIA Y RETRACCIÓN", Nothing)
                Ed.AgregarLinea("  ———————————————————", Nothing)
                Ed.AgregarLinea("", Nothing)
                Ed.AgregarLinea("     Tiempo de cálculo t           = " & Format(TCalculo, "0") & " días", Nothing)
                Ed.AgregarLinea("     Edad de puesta en carga t0    = " & Format(TIniFluencia, "0") & " días", Nothing)
                Ed.AgregarLinea("     Edad de desencofrado ts       = " & Format(TIniRetraccion, "0") & " días", Nothing)
                Ed.AgregarLinea("     Humedad relativa              = " & Format(Humedad, "0") & " %", Nothing)
                Ed.AgregarLinea("     Area de la sección            = " & Format(AreaSeccion, "0.0000") & " m²", Nothing)
                Ed.AgregarLinea("     Perímetro expuesto            = " & Format(Perimetro, "0.0000") & " m", Nothing)
                Ed.AgregarLinea("     Espesor ficticio e            = " & Format(h, "0.0000") & " m", Nothing)
                Ed.AgregarLinea("", Nothing)
                Ed.AgregarLinea("     Ø(t,t0)                       = " & Format(fi, "0.0000"), Nothing)
                Ed.AgregarLinea("     Epsilon cs(t,ts)              = " & Format(eps, "0.000e+00"), Nothing)
                Ed.MostrarEditor()
                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary> Abre FFluencia con esta instancia </summary>
        Public Function MostrarPantalla() As Boolean
            Try
                Dim F As New FFluencia
                F.CFluencia = Me
                F.ShowDialog()
                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
    End Class
#End Region
End Class

Namespace Estructura
    ''' <summary>
    ''' Marca de los hormigones de las normativas (la implementa EHE08.Hormigon); sin miembros.
    ''' </summary>
    Public Interface IHormigon
    End Interface
End Namespace
