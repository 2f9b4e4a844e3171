Imports SW.Geometria
Imports SW.Util
Imports BelreMex
Imports BelreMex.EHE08
Imports SW.Extensiones
Imports TelreVia
Imports StrPrint.Modulo
Imports StrPrint


Partial Public Class ClSeccion

    Public Property Id As String

    Private _A As Double
    Private _I1 As Double
    Private _J As Double
    Private _I2 As Double
    ''' <summary>
    ''' Geometría asociada a la sección. 
    ''' </summary>
    ''' <remarks></remarks>
    Dim _ColContornos As ColContornos
    Dim _ColSubsecciones As ColSubsecciones
    Private _UdFzaDiagrama As String

    Private _UdLon As String
    Private _UdLonVis As String
    Private _Coef_Vis As Double
    Private _Coef_m As Double
    Private _Armadura_As_cm2 As Double
    Private _JCalculada As Boolean
    Private mvarGiroGrados As Double
    ''' <summary>
    ''' Orden de aparición, en el caso de que SECCION se haya generado 
    ''' automáticamente a partir de los contornos de un programa de geometría.
    ''' Inicialmente no lo utilizo para controlar en el interface de programación
    ''' el orden de las secciones. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Orden As Integer
    ''' <summary>
    ''' Material de la sección. Se utiliza en el cálculo de la rigidez incluyendo
    ''' el área centrada. 
    ''' </summary>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore> Public Property Material As CMaterial

    ''' <summary>
    ''' Indica si debe calcularse el armado. Inicialmente no será así si el material es hormigon. 
    ''' Cuando se estudien las armaduras longitudinales, si el material es acero, el usuario podrá 
    ''' indicar que no es de estudio. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property MostrarArmado As Boolean


    ''' <summary>
    ''' Armadura asociada al material en el cálculo del área centrada de la sección.
    ''' </summary>
    ''' <remarks>Se sustituirá por la matriz de importación de geometría</remarks>
    Private _ArmaduraCantoUtil_m As Double


    Public Property Nombre() As String
    Public Property Familia As String


    Public Property UG As Double
    Public Property VG As Double

    ''' <summary>
    ''' Colección de cargas que actúan sobre la sección. Las cargas se almacenan en la unidad
    ''' asociada a los planos [m]. En las propiedades de la clase se distingue qué unidad se sugiere
    ''' como visualización. 
    '''_Coef_Vis representa las unidades y _Coef_m siempre será 1
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Cargas As ColCargas
    Public Property IncrementosCarga As ColIncrementosCarga

    Public Property Ac As Double

    Public ReadOnly Property Ac_m2() As Double
        Get
            ' Converts the area from UdLon squared to m2. The _cm2 variant targets cm2.
            Return CalculaUnidades(EHE08.TiposUnidades.Superficie, _Ac, UdLon, "m")
        End Get
    End Property
    Public ReadOnly Property Ac_cm2() As Double
        Get
            Return CalculaUnidades(EHE08.TiposUnidades.Superficie, _Ac, UdLon, "cm")
        End Get
    End Property

    Public Function sValor(ByVal UsarUdVis As Boolean, ByVal Valor As Double, ByVal ExponenteLongitud As Integer, Optional ByVal Formato As String = "") As String
        Try
            If UsarUdVis Then
                ' Lengths scale with the power of their dimension. Example: area uses exponent
                ' 2, so 0.5 m2 shown in cm (factor 100) becomes 5000.
                Valor = Valor * _Coef_Vis ^ ExponenteLongitud
            End If
            Select Case Formato
                ' Any spelling of "no" skips formatting and returns the plain ToString text.
                ' An empty format lets DimeFormato choose the decimals from the value.
                Case "N", "NO", "n", "No", "no"
                    sValor = Valor.ToString
                Case ""
                    sValor = Format(Valor, DimeFormato(Valor))
                Case Else
                    sValor = Format(Valor, Formato)
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
            ' On any error the message is shown and an empty string is returned.
            sValor = ""
        End Try
    End Function

    ''' <summary>
    ''' Devuelve el ancho resistente mínimo  de la sección teniendo en cuenta que en caso de ser 
    ''' PorCoordenadas el hormigón puede estar separado por un hueco.  
    ''' Coeficiente para pasar el ancho a m.
    ''' </summary>
    ''' <param name="Subseccion"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AnchoAlma_m(ByVal Subseccion As Integer) As Double
        ' _Coef_m turns the width from UdLon into metres.
        Return Me.AnchoAlma(Subseccion) * _Coef_m
    End Function
    Public Function AnchoAlma(ByVal Subseccion As Integer) As Double
        Try
            ' With no contours the function exits and returns 0, and it also returns 0 after
            ' an exception.
            If TipoContorno = ClContorno.TiposContorno.SinDefinir Then Exit Function

            'Se calcula el ancho del hormigón para distintas coordenadas z
            'y se obtiene el minimo. 
            Const Divisiones = 10
            Dim EsHueco As Boolean = False
            Dim z As Double = Me.VMinCalc(Subseccion)
            Dim zMax As Double = Me.VMaxCalc(Subseccion)
            ' Start value for the minimum search. If no cut gives a smaller width, this value
            ' is returned as it stands.
            Dim AnchoMin As Double = 999999999.0
            Dim zPaso As Double = (zMax - z) / Divisiones

            ' Only steps 2 to 8 of the 10 divisions are sampled, so the width is read between
            ' 20% and 80% of the depth and the top and bottom edges are skipped. Example: VMin
            ' 0 and VMax 1 give a step of 0.1 and seven cuts at 0.2 to 0.8.
            For iz As Integer = 2 To Divisiones - 2
                Dim zi As Double = z + zPaso * iz
                Dim Anchura As Double = Ancho(Subseccion, zi, 99999, -99999, 0)
                If Anchura < AnchoMin Then
                    AnchoMin = Anchura
                End If
            Next

            Return AnchoMin

        Catch ex As Exception
            MostrarError(ex, "")
            Exit Function
        End Try
    End Function
    Public ReadOnly Property Armadura_As_cm2() As Double
        Get
            Return _Armadura_As_cm2
        End Get
    End Property
    Public ReadOnly Property ArmaduraCantoUtil_m() As Double
        Get
            Return _ArmaduraCantoUtil_m
        End Get
    End Property

    ''' <summary>
    ''' Número de vértices de todos los contornos que forman la subsección. 
    ''' </summary>
    ''' <param name="Subseccion"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NumeroVertices(Subseccion As Integer) As Integer
        Get
            Dim ColCont As ColContornos

            ' Subsection 0 means the contours of the whole section. Any other value indexes
            ' the 1-based subsection collection.
            If Subseccion = 0 Then
                ColCont = Me.ColContornos
            Else
                ColCont = Me.ColSubsecciones(Subseccion).ColContornos
            End If

            Dim numVert As Integer = 0

            ' The collection is 1-based, so the loop runs from 1 to Count.
            For iCont As Integer = 1 To ColCont.Count
                numVert += ColCont(iCont).ColVertices.Count
            Next

            Return numVert
        End Get
    End Property


    ''' <summary>
    ''' Asigna datos de una sección rectangular sin armaduras
    ''' </summary>
    ''' <param name="Canto"></param>
    ''' <param name="Ancho"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AsignarDatosSeccionRectangular(ByVal Canto As Double, ByVal Ancho As Double) As Boolean
        Try
            Dim ic As Integer
            ' Contours are removed from the last one down to the second, so the indices still
            ' to be removed stay valid. The first contour is kept and reused.
            For ic = Me.ColContornos.Count To 2 Step -1
                Me.ColContornos.Remove(ic)
            Next
            Dim c As ClContorno
            If Me.ColContornos.Count = 0 Then
                c = New ClContorno(UdLon)
                Me.ColContornos.Add(c)
            Else
                c = Me.ColContornos(1)
            End If
            With c
                ' An empty name is replaced with "-". An existing name is kept.
                If .Nombre = "" Then .Nombre = "-"
                .Circular = False
                .TipoContorno = ClContorno.TiposContorno.Rectangular
                ' D(1) holds the depth and D(2) the width. D(3) to D(6) are cleared so no
                ' values from an earlier shape remain.
                .D(1) = Canto
                .D(2) = Ancho
                .D(3) = 0
                .D(4) = 0
                .D(5) = 0
                .D(6) = 0
            End With
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Módulo de deformación longitudinal del hormigón. [N/mm2]
    ''' </summary>
    ''' <remarks>
    ''' Se considera constante.
    ''' Inicialmente lo fijo desde el interface. 
    ''' </remarks>
    Public Property Ehomog_Nmm2() As Double

    '+++++++++++PROGRAMACIÓN INMEDIATA+++++++++++++++++++
    Public ReadOnly Property JCalculada() As Boolean
        Get
            Return _JCalculada
        End Get
    End Property
    Public Property GiroAplicadoGrados() As Double
        Get
            Return mvarGiroGrados
        End Get
        Set(ByVal value As Double)
            mvarGiroGrados = value
        End Set
    End Property
    Public ReadOnly Property GiroAplicadoRad() As Double
        Get
            ' Degrees to radians. Example: 90 gives pi/2.
            Return mvarGiroGrados * Math.PI / 180
        End Get
    End Property
    ''' <summary>
    ''' Nombres para los ejes en la tabla de cálculos
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LetraX() As String
    Public Property LetraY() As String
    ''' <summary>
    ''' Coeficiente de reducción de rigidez para estados últimos (K)
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Kar() As Double

    ''' <summary>
    ''' Permite saber si los datos de esta sección han sido cargados desde lectura de fichero
    ''' </summary>
    ''' <remarks></remarks>
    Public Property OrdenInicial() As Integer

    Public Property UdLonVis() As String
        Get
            Return _UdLonVis
        End Get
        Set(ByVal Value As String)
            _UdLonVis = Value
            CalculaCoefV()
        End Set
    End Property

    Public Property UdLon() As String
        Get
            Return _UdLon
        End Get
        Set(ByVal Value As String)

            ' An empty unit falls back to metres.
            If Value = "" Then
                Value = "m"
            End If

            ' The new unit is stored first, because both factors below read _UdLon. The
            ' display factor must be recomputed as well, since it is relative to this unit.
            _UdLon = Value

            ' Every contour gets the same unit so its dimensions are read like the section's.
            For Each c As ClContorno In ColContornos
                c._UdLongitud = _UdLon
            Next

            CalculaCoefV()
            CalculaCoefM()
        End Set
    End Property

    Private Function CalculaCoefM() As Boolean
        Try
            Select Case _UdLon
                Case "m", "M"
                    _Coef_m = 1
                Case Else
                    ' Factor that turns one unit of UdLon into metres. Example: "cm" gives
                    ' 0.01. A zero result marks an unknown unit, and every _m value then reads
                    ' 0.
                    _Coef_m = CalculaUnidades(EHE08.TiposUnidades.Longitud, 1, _UdLon, "m")
            End Select
            If _Coef_m = 0 Then
                MsgBox("Unidad de longitud incorrecta. Datos no válidos.")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Function CalculaCoefV() As Boolean
        Try
            Select Case _UdLonVis
                ' The display unit is the calculation unit, or none is set, so values are
                ' shown unscaled.
                Case _UdLon, ""
                    _Coef_Vis = 1
                Case Else
                    ' Factor that turns one calculation unit into the display unit. Example:
                    ' UdLon "m" and UdLonVis "cm" give 100.
                    _Coef_Vis = CalculaUnidades(EHE08.TiposUnidades.Longitud, 1, _UdLon, _UdLonVis)
            End Select
            If _Coef_Vis = 0 Then
                MsgBox("Unidad de longitud incorrecta. Datos no válidos.")
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public ReadOnly Property Coef_Vis() As Double
        Get
            Return _Coef_Vis
        End Get
    End Property
    Public ReadOnly Property Coef_m() As Double
        Get
            Return _Coef_m
        End Get
    End Property

    Public Property UdFzaDiagrama() As String
        Get
            ' An unset unit defaults to kN and is stored on first read.
            If _UdFzaDiagrama = "" Then
                _UdFzaDiagrama = "kN"
            End If
            Return _UdFzaDiagrama
        End Get
        Set(ByVal Value As String)
            If Value = "" Then Exit Property
            ' The check ignores case. "T" or "TON" is stored as "T" and "KN" as "kN". Any
            ' other value keeps the previous unit and only shows a message. An empty value is
            ' ignored.
            Dim ud As String = Value.ToUpper
            Select Case ud
                Case "T", "TON"
                    _UdFzaDiagrama = "T"
                Case "KN"
                    _UdFzaDiagrama = "kN"
                Case Else
                    MsgBox("Ud fza vis.diagrama incorrecta:" & Value)
            End Select
        End Set
    End Property

    Public ReadOnly Property VG_m() As Double
        Get
            ' _Coef_m turns the centroid coordinate from UdLon into metres.
            Return _VG * _Coef_m
        End Get
    End Property

    Public ReadOnly Property sUG(ByVal UdV As Boolean) As String
        Get
            Dim Valor As Double = _UG
            If UdV Then Valor *= _Coef_Vis
            sUG = Format(Valor, DimeFormato(Valor))
        End Get
    End Property

    Public Function sCantoMax(Optional ByVal UdV As Boolean = True, Optional ByVal Subseccion As Integer = 0) As String
        Try
            Dim DCanto As Double
            Dim VMin As Double = 0, VMax As Double = 0
            DCanto = Me.CantoMax(VMin, VMax, Subseccion)
            If UdV Then DCanto *= _Coef_Vis
            Return Format(DCanto, DimeFormato(DCanto))
        Catch ex As Exception
            MostrarError(ex, "")
            ' Returns an empty string if the depth cannot be computed.
            sCantoMax = ""
            Exit Function
        End Try
    End Function

    Public Function sAnchoMax(Optional ByVal UdV As Boolean = True, Optional ByVal Subseccion As Integer = 0) As String
        Try
            Dim DAnchoMax As Double
            Dim VMin As Double = 0, VMax As Double = 0
            DAnchoMax = Me.AnchoMax(VMin, VMax, Subseccion)
            If UdV Then DAnchoMax *= _Coef_Vis
            Return Format(DAnchoMax, DimeFormato(DAnchoMax))
        Catch ex As Exception
            MostrarError(ex, "")
            sAnchoMax = ""
            Exit Function
        End Try
    End Function

    Public ReadOnly Property sVG(ByVal UdV As Boolean) As String
        Get
            Dim Valor As Double = _VG
            If UdV Then Valor *= _Coef_Vis
            sVG = Format(Valor, DimeFormato(Valor))
        End Get
    End Property

    Public ReadOnly Property UG_m() As Double
        Get
            Return _UG * _Coef_m
        End Get
    End Property

    Public Property ColContornos() As ColContornos
        Get
            ' Created on first access, so the getter never returns Nothing, even after Nothing
            ' is assigned.
            If _ColContornos Is Nothing Then _ColContornos = New ColContornos
            Return _ColContornos
        End Get
        Set(ByVal value As ColContornos)
            _ColContornos = value
        End Set
    End Property


    ''' <summary>
    ''' Colección de subsecciones.
    ''' </summary>
    ''' <value></value>
    ''' <returns>Coleccion Subsecciones</returns>
    ''' <remarks></remarks>
    Public Property ColSubsecciones() As ColSubsecciones
        Get
            ' Created on first access, like ColContornos.
            If _ColSubsecciones Is Nothing Then _ColSubsecciones = New ColSubsecciones
            Return _ColSubsecciones
        End Get
        Set(ByVal value As ColSubsecciones)
            _ColSubsecciones = value
        End Set
    End Property


    ''' <summary>
    ''' Indica si se calcula la sección durante el desarrollo de la Obra. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property NoCalcular() As Boolean


    ''' <summary>
    ''' A section with more than one contour always counts as PorCoordenadas, whatever the type
    ''' of each contour.
    ''' </summary>
    Public ReadOnly Property TipoContorno() As ClContorno.TiposContorno
        Get
            If Me.ColContornos.Count = 1 Then
                Return Me.ColContornos(1).TipoContorno
            ElseIf ColContornos.Count = 0 Then
                Return ClContorno.TiposContorno.SinDefinir
            Else
                'Si hay más de un contorno, siempre será por coordenadas.
                Return ClContorno.TiposContorno.PorCoordenadas
            End If
        End Get
    End Property

    Public ReadOnly Property sI2(Optional ByVal UdV As Boolean = True) As String
        Get
            Dim Ix As Double = _I1
            Dim Iy As Double = _I2
            If UdV Then
                ' Inertia has length to the fourth power. A display factor of 100 multiplies
                ' it by 1e8.
                Ix = Ix * (_Coef_Vis ^ 4)
                Iy = Iy * (_Coef_Vis ^ 4)
            End If
            ' The format is taken from a hundredth of the smaller inertia, not from Iy alone,
            ' so the number of decimals depends on both axes.
            sI2 = Format(Iy, DimeFormato(Math.Min(Ix, Iy) / 100))
        End Get
    End Property
    Public Property I2() As Double
        Get
            Return _I2
        End Get
        Set(ByVal Value As Double)
            _I2 = Value
        End Set
    End Property


    Public Property J() As Double
        Get
            Return _J
        End Get
        Set(ByVal Value As Double)
            _J = Value
        End Set
    End Property
    Public ReadOnly Property sJ(Optional ByVal UdV As Boolean = True) As String
        Get
            Dim Valor As Double = _J
            If UdV Then Valor = Valor * _Coef_Vis ^ 4
            sJ = Format(Valor, DimeFormato(Valor / 100))
        End Get
    End Property
    Public ReadOnly Property sI1(Optional ByVal UdV As Boolean = True) As String
        Get
            Dim Ix As Double = _I1
            Dim Iy As Double = _I2
            If UdV Then
                Ix = Ix * (_Coef_Vis ^ 4)
                Iy = Iy * (_Coef_Vis ^ 4)
            End If
            ' The format is taken from a tenth of the mean of both inertias, not from Ix
            ' alone.
            sI1 = Format(Ix, DimeFormato((Ix + Iy) / 2 / 10))
        End Get
    End Property
    Public ReadOnly Property sig1(Optional ByVal UdV As Boolean = True) As String
        Get
            If _A = 0 Then Return ""
            Dim Valor As Double
            ' Radius of gyration sqrt(I/A). Example: I1 = 0.0054 and A = 0.18 give about
            ' 0.173. Abs keeps Sqrt from getting a negative ratio. A zero area returns ""
            ' before the division.
            Valor = Math.Sqrt(Math.Abs(_I1 / _A))
            If UdV Then Valor = Valor * _Coef_Vis
            sig1 = Format(Valor, DimeFormato(Valor))
        End Get
    End Property
    Public ReadOnly Property sw1(Optional ByVal UdV As Boolean = True) As String
        Get
            Dim DCanto, Valor As Double
            Dim VMin As Double = 0, VMax As Double = 0
            DCanto = Me.CantoMax(VMin, VMax, 0)
            ' A zero depth would divide by zero, so an empty string is returned instead.
            If DCanto = 0 Then Return ""
            ' With the centroid at mid-depth this is I/(h/2). Example: 0.3 x 0.6 rectangle, I1
            ' = 0.0054, W = 2*0.0054/0.6 = 0.018, which equals b*h^2/6.
            Valor = 2 * _I1 / DCanto
            ' A section modulus is a length cubed, so it scales by the cube of the display
            ' factor.
            If UdV Then Valor = Valor * _Coef_Vis ^ 3
            sw1 = Format(Valor, DimeFormato(Valor))
        End Get
    End Property
    Public ReadOnly Property sw2(Optional ByVal UdV As Boolean = True) As String
        Get
            Dim DCanto, Valor As Double
            Dim VMin As Double = 0, VMax As Double = 0
            DCanto = Me.AnchoMax(VMin, VMax, 0)
            If DCanto = 0 Then Return ""
            Valor = 2 * _I2 / DCanto
            If UdV Then Valor = Valor * _Coef_Vis ^ 3
            sw2 = Format(Valor, DimeFormato(Valor))
        End Get
    End Property
    Public ReadOnly Property sig2(Optional ByVal UdV As Boolean = True) As String
        Get
            If _A = 0 Then Return ""
            Dim Valor As Double
            Valor = Math.Sqrt(Math.Abs(_I2 / _A))
            If UdV Then Valor = Valor * _Coef_Vis
            sig2 = Format(Valor, DimeFormato(Valor))
        End Get
    End Property

    ''' <summary>
    ''' Módulo resistente de la sección respecto al eje X en todos los puntos
    ''' </summary>
    ''' <remarks>
    ''' Inicialmente pensado para secciones poligonales y aceptando que el peralte de la sección se modifique. 
    ''' En ese caso el módulo resistente también lo hace y en consecuencia la rigidez. 
    ''' </remarks>
    Public Property I1() As Double
        Get
            Return _I1
        End Get
        Set(ByVal Value As Double)
            _I1 = Value
        End Set
    End Property
    Public ReadOnly Property I1_m4() As Double
        Get
            ' Inertia is converted as length to the fourth power from UdLon to m4.
            Return CalculaUnidades(EHE08.TiposUnidades.Inercia, _I1, UdLon, "m")
        End Get
    End Property
    Public ReadOnly Property I2_m4() As Double
        Get
            Return CalculaUnidades(EHE08.TiposUnidades.Inercia, _I2, UdLon, "m")
        End Get
    End Property

    Public Property A() As Double
        Get
            Return _A
        End Get
        Set(ByVal Value As Double)
            _A = Value
        End Set
    End Property
    Public ReadOnly Property A_m2() As Double
        Get
            Return CalculaUnidades(EHE08.TiposUnidades.Superficie, _A, UdLon, "m")
        End Get
    End Property
    Public ReadOnly Property A_cm2() As Double
        Get
            Return CalculaUnidades(EHE08.TiposUnidades.Superficie, _A, UdLon, "cm")
        End Get
    End Property
    Public ReadOnly Property sA(Optional ByVal UdV As Boolean = True) As String
        Get
            Dim Valor As Double = _A
            ' Area scales by the square of the display factor.
            If UdV Then Valor = Valor * _Coef_Vis * _Coef_Vis
            sA = Format(Valor, DimeFormato(Valor))
        End Get
    End Property

    Public Sub New()
        ' The fields are set directly, not through UdLon, so no contour is touched and no
        ' factor is recomputed. Both factors start at 1 to match metres with no display unit.
        _UdLon = "m"
        _Coef_m = 1
        _Coef_Vis = 1
        _UdFzaDiagrama = "kN"
        Kar = 1
        LetraX = "U"
        LetraY = "V"
        _Cargas = New ColCargas
        _IncrementosCarga = New ColIncrementosCarga
    End Sub


End Class
