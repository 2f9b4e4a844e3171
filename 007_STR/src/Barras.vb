' Models structural bars and the loads applied to them. CBarra stores a bar's nodes, geometry, the
' C1/S1/C2/S2 factors and its section and material indices. It samples result diagrams along its
' length into the structure's VECT_ arrays, and PTrans projects loads between direction codes.
' CCargaBarra keeps load magnitudes and positions as expression strings and evaluates them against
' the owning ClEstructura, substituting the bar's length, section area and material value. Both
' classes read shared data from a ClEstructura, so a load's Barra must point at a bar already in
' ColBarras before its values are read.
Imports SL.SistemaOp

''' <summary>
''' One bar of the structure. Section and material are indices where 0 means none; the setters below
''' warn the user and clamp negative values to 0.
''' </summary>
Public Class CBarra
    Public Property NPos As Integer
    Public Property NNeg As Integer
    Private _Seccion As Integer
    Private _Material As Integer
    Public Property Xp_PuntoMedio As Single
    Public Property Zp_PuntoMedio As Single
    Public Property AxilPDelta As Double
    Public Property K_I As Double
    Public Property ExcNPos As Double
    Public Property ExcNNeg As Double
    Public Property S2 As Double
    Public Property C2 As Double
    Public Property S1 As Double
    Public Property C1 As Double
    Public Property Betaz As Double
    Public Property Betay As Double
    Public Property Tipo As String
    Public Property Nombre As String
    Public Property AnchoTributario As Double
    ''' <summary>
    ''' Angle used by the Y and Z rows of PTrans; it is passed to Math.Cos and Math.Sin, so it is in
    ''' radians.
    ''' </summary>
    Public Property Incl As Double
    Public Property Rotula As Integer
    Public Property Selected As Boolean
    Public Property L As Double
    ''' <summary>
    ''' Explicit material index. A negative value shows a message and is stored as 0, which makes
    ''' the Material lookup fall back to the section's material.
    ''' </summary>
    Public Property Mate As Integer
        Get
            Return _Material
        End Get
        Set(value As Integer)
            If value < 0 Then
                MsgBox("Material incorrecto: " & value.ToString)
                value = 0
            End If
            _Material = value
        End Set
    End Property
    ''' <summary>
    ''' Resolves the effective material: the bar's own index if non-zero, otherwise the Orden of the
    ''' material attached to its section. For example, _Material=0 and _Seccion=3, with section 3
    ''' bound to a material whose Orden is 2, gives 2. The result is 0 when both are unset or the
    ''' section has no material.
    ''' </summary>
    Default Public ReadOnly Property Material(ByVal Estr As ClEstructura) As Integer
        Get
            Dim Res As Integer = _Material
            If Res = 0 Then
                Select Case _Seccion
                    ' Only a positive section index is looked up; section 0 leaves Res at 0.
                    Case Is > 0
                        With Estr.ColSeccion(_Seccion)
                            If .Material Is Nothing Then
                                Return 0
                            Else
                                Res = .Material.Orden
                            End If
                        End With
                End Select
            End If
            Return Res
        End Get
    End Property
    ''' <summary>
    ''' Section index into Estr.ColSeccion. Negative values are reported and replaced by 0, which
    ''' means no section.
    ''' </summary>
    Public Property Seccion As Integer
        Get
            Return _Seccion
        End Get
        Set(value As Integer)
            If value < 0 Then
                MsgBox("Sección incorrecta: " & value.ToString)
                value = 0
            End If
            _Seccion = value
        End Set
    End Property
    ''' <summary>
    ''' Fills row Ib of the structure's VECT_ arrays with Intervalo+1 samples along the bar. Fase
    ''' selects the quantity: 310 for displacements, 301 to 306 for an internal force component, 307
    ''' for fibre stresses. Only arrays whose matching LEY_ flag is set are written; the others keep
    ''' their previous contents.
    ''' </summary>
    Public Sub CalcDiagrama(ByRef Estr As ClEstructura, ByVal Ib As Integer, ByVal Intervalo As Integer, ByVal DeformadaDireccionAMaximizar As Integer, ByVal TipoHipotesis As Integer, ByVal Est As Integer)
        '-------------------------------------------------------------------------------
        Dim ValorMaximoEsfuerzoPunto As Double
        Dim ValorMinimoEsfuerzoPunto As Double
        Dim LEYDefEstatico As Boolean
        ' LEYDefEstatico is True exactly when LeyDeformadaTipo is False, and it is passed on to
        ' DimeValorMovimientoPunto.
        If Not Estr.LeyDeformadaTipo Then LEYDefEstatico = True
        For i As Integer = 0 To Intervalo
            ' Evenly spaced positions from 0 to L inclusive. For example, L=6 and Intervalo=3 give
            ' x = 0, 2, 4 and 6, stored at columns 0 to 3.
            Dim x As Double = (i) * L / (Intervalo)
            Select Case Fase
                Case 310
                    'CON DEFORMADA.... POR LO QUE QUIERO RECALCULAR EL BUCKLING
                    Dim ValorMaximoMovimientoPunto(0 To 3) As Double
                    Dim ValorMinimoMovimientoPunto(0 To 3) As Double
                    Estr.DimeValorMovimientoPunto(ValorMaximoMovimientoPunto, ValorMinimoMovimientoPunto, DeformadaDireccionAMaximizar, TipoHipotesis, Est, 0, Ib, x, Estr.Barra_Inercia(Ib, 5), Estr.Barra_Inercia(Ib, 6), LEYDefEstatico)
                    ' Slots 1, 2 and 3 of the returned arrays feed the X, Y and Z diagrams; slot 0
                    ' is not stored here.
                    If Estr.LEY_XMAX Then Estr.VECT_XMAX(Ib, i) = ValorMaximoMovimientoPunto(1)
                    If Estr.LEY_XMIN Then Estr.VECT_XMIN(Ib, i) = ValorMinimoMovimientoPunto(1)
                    If Estr.LEY_YMAX Then Estr.VECT_YMAX(Ib, i) = ValorMaximoMovimientoPunto(2)
                    If Estr.LEY_YMIN Then Estr.VECT_YMIN(Ib, i) = ValorMinimoMovimientoPunto(2)
                    If Estr.LEY_ZMAX Then Estr.VECT_ZMAX(Ib, i) = ValorMaximoMovimientoPunto(3)
                    If Estr.LEY_ZMIN Then Estr.VECT_ZMIN(Ib, i) = ValorMinimoMovimientoPunto(3)
                Case 301 To 306
                    ' Fase-300 picks component 1 to 6, so Fase 303 asks for component 3.
                    Estr.DimeValorEsfuerzoPunto(ValorMaximoEsfuerzoPunto, ValorMinimoEsfuerzoPunto, TipoHipotesis, Est, Fase - 300, Ib, x, Estr.LeyConcomitante, Estr.LeyConcomitanteTipo, Estr.LeyConcomitanteSeccionDada, Estr.LeyConcomitanteSecBarra, Estr.LeyConcomitanteSec_x, "", "")
                    ' The same max/min pair goes to both the Z and Y arrays, and the LEY_ flags
                    ' decide which ones are filled. The X arrays are not touched for forces.
                    If Estr.LEY_ZMAX Then Estr.VECT_ZMAX(Ib, i) = ValorMaximoEsfuerzoPunto
                    If Estr.LEY_ZMIN Then Estr.VECT_ZMIN(Ib, i) = ValorMinimoEsfuerzoPunto
                    If Estr.LEY_YMAX Then Estr.VECT_YMAX(Ib, i) = ValorMaximoEsfuerzoPunto
                    If Estr.LEY_YMIN Then Estr.VECT_YMIN(Ib, i) = ValorMinimoEsfuerzoPunto
                Case 307
                    With Estr
                        ' Bars without a section index in range 1 to Count are skipped, leaving
                        ' their columns unchanged.
                        If Me.Seccion > 0 And Me.Seccion <= Estr.ColSeccion.Count Then
                            Dim TipoTension As Integer = .LeyTensionesFibra
                            Dim TensMaxTrac As Double
                            Dim TensMaxComp As Double
                            Dim DistFibraTraccionMasTraccionada As Double
                            Dim DistFibraCompresionMasTraccionada As Double
                            Dim DistFibraElasticaNeutra As Double
                            ' Stresses are sampled only when PropCalcTensiones returns True and
                            ' fills the section's stress limits and fibre distances; otherwise
                            ' this point is skipped.
                            If PropCalcTensiones(Estr.ColSeccion(Me.Seccion), TipoTension, TensMaxTrac, TensMaxComp, DistFibraTraccionMasTraccionada, DistFibraCompresionMasTraccionada, DistFibraElasticaNeutra) Then
                                ModDiagramas.LeyTensionesX(Estr, ValorMaximoEsfuerzoPunto, ValorMinimoEsfuerzoPunto, TipoHipotesis, Est, TipoTension, Ib, x, TensMaxTrac, TensMaxComp, DistFibraTraccionMasTraccionada, DistFibraCompresionMasTraccionada, DistFibraElasticaNeutra)
                                If .LEY_ZMAX Then .VECT_ZMAX(Ib, i) = ValorMaximoEsfuerzoPunto
                                If .LEY_ZMIN Then .VECT_ZMIN(Ib, i) = ValorMinimoEsfuerzoPunto
                                If .LEY_YMAX Then .VECT_YMAX(Ib, i) = ValorMaximoEsfuerzoPunto
                                If .LEY_YMIN Then .VECT_YMIN(Ib, i) = ValorMinimoEsfuerzoPunto
                            End If
                        End If
                    End With
            End Select

        Next
    End Sub
    ''' <summary>
    ''' Returns the share of load PPP projected between direction codes D1 and D2. Codes 1-6 and
    ''' 7-12 form two groups, each made of two triples ordered X, Y, Z. Because of the swap below,
    ''' the result does not depend on the order of D1 and D2.
    ''' </summary>
    Public Function PTrans(ByRef PPP As Double, ByRef D1 As Integer, ByRef D2 As Integer) As Double
        'Convierte una carga en una dirección D3 en la carga proyectada en dirección D1 o D2
        '----------------------------------------------------------------------------------
        If D1 = D2 Then Return PPP

        ' Two different codes from the same group never project into each other, so they give 0.
        If D1 <= 6 And D2 <= 6 Then Return 0
        If D1 >= 7 And D2 >= 7 Then Return 0
        Dim DA As Integer = D1
        Dim DB As Integer = D2
        ' The swap makes DA always the code from 1-6 and DB the code from 7-12.
        If DA >= 7 Then
            Dim Aux As Integer = DB
            DB = DA
            DA = Aux
        End If
        ' Only 1-3 couples with 7-9, and only 4-6 couples with 10-12; mixed pairs return 0.
        If DA <= 3 And DB >= 10 Then Return 0
        If DA >= 4 And DA <= 6 And (DB >= 7 And DB <= 9) Then Return 0

        '----------------------------------------------------------------
        Dim Betax As Double
        Dim Betax2 As Double
        ' Incl=0 gives Betax=1 and Betax2=0, so the Y and Z rows reduce to plain C1/S1/C2/S2
        ' terms.
        If Incl <> 0 Then
            Betax = System.Math.Cos(Incl)
            Betax2 = System.Math.Sin(Incl)
        Else
            Betax = 1
            Betax2 = 0
        End If

        ' Each DA row multiplies PPP by one entry of a 3x3 matrix built from C1, S1, C2, S2 and
        ' Incl. Any pair not matched here, such as DA=0 or DB above 12, falls out of the Select
        ' and returns 0.
        Select Case DA
            Case 1, 4 'X
                Select Case DB
                    Case 7, 10 'X
                        ' Example: C1=0.8, C2=1, PPP=10 with D1=1 and D2=7 returns 8.
                        Return PPP * C1 * C2
                    Case 8, 11 'Y
                        Return PPP * S1 * C2
                    Case 9, 12 'Z
                        Return PPP * S2
                End Select
            Case 2, 5 'Y
                Select Case DB
                    Case 7, 10 'X
                        Return -(C1 * S2 * Betax2 + S1 * Betax) * PPP
                    Case 8, 11 'Y
                        Return (-S1 * S2 * Betax2 + C1 * Betax) * PPP
                    Case 9, 12 'Z
                        Return C2 * Betax2 * PPP
                End Select
            Case 3, 6 'Z
                Select Case DB
                    Case 7, 10 'X
                        Return (-S2 * C1 * Betax + S1 * Betax2) * PPP
                    Case 8, 11 'Y
                        Return -(S1 * S2 * Betax + C1 * Betax2) * PPP
                    Case 9, 12 'Z
                        Return C2 * Betax * PPP
                End Select
        End Select
    End Function
End Class
''' <summary>
''' A load applied to one bar. Magnitudes (sV1, sV2) and positions (sL1, sL2) are stored as text
''' expressions and evaluated each time V1, V2, L1 or L2 is read, so current parameter values and
''' the bar's current section are always used.
''' </summary>
Public Class CCargaBarra
    Enum TiposCarga As Integer 'Se usa en STR.exe y BLLC.exe
        SinDefinir = 0
        Puntual = 1
        Uniforme = 2
        UniformeEnParte = 3
        Trapecial = 4
        Termica = 5
        Pretensado = 6
        Superficial = 7
        SuperficialEnParte = 8
    End Enum
    ''' <summary>
    ''' Owning structure, set once by the constructor; every evaluation reads parameters, bars and
    ''' sections from it.
    ''' </summary>
    Dim _Estr As ClEstructura
    Dim _sV1 As String
    Dim _sV2 As String
    Dim _sL1 As String
    Dim _sL2 As String

    Public Property sV1 As String
        Get
            Return _sV1
        End Get
        Set(value As String)
            ' Replaces the system decimal separator with '.', so with ',' as separator '2,5' is
            ' stored as '2.5'; the stored text always uses '.'.
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then value = value.Replace(EVROLIN.Sistema.SeparadorDecimal, ".")
            _sV1 = value
        End Set
    End Property
    Public Property sV2 As String
        Get
            Return _sV2
        End Get
        Set(value As String)
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then value = value.Replace(EVROLIN.Sistema.SeparadorDecimal, ".")
            _sV2 = value
        End Set
    End Property
    Public Property sL1 As String
        Get
            Return _sL1
        End Get
        Set(value As String)
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then value = value.Replace(EVROLIN.Sistema.SeparadorDecimal, ".")
            _sL1 = value
        End Set
    End Property
    Public Property sL2 As String
        Get
            Return _sL2
        End Get
        Set(value As String)
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then value = value.Replace(EVROLIN.Sistema.SeparadorDecimal, ".")
            _sL2 = value
        End Set
    End Property

    Public Property Fpret As Double
    ''' <summary>
    ''' Evaluates an expression. Parameters are substituted first and the text is uppercased. Then
    ''' the letters L, A and D are replaced by the bar's length, section area and material Ro value,
    ''' and PA_Numero turns the result into a number. The L argument also returns the bar length to
    ''' the caller.
    ''' </summary>
    Private Function DimeValor(ByVal sValor As String, Optional ByRef L As Double = 0) As Double
        Try
            sValor = CParametro.ReemplazarParametros(sValor, _Estr.Parametros, 0).ToUpper
            L = _Estr.ColBarras(Barra).L
            ' The length is written with the invariant culture so it uses '.' like the normalised
            ' setters; for example, '0.5*L' on a bar of length 4 becomes '0.5*4'.
            If InStr(sValor, "L") Then sValor = sValor.Replace("L", L.ToString(System.Globalization.CultureInfo.InvariantCulture))
            If InStr(sValor, "A") Then
                ' Section 0 substitutes 0 instead of indexing ColSeccion.
                Dim A As Integer = _Estr.ColBarras(Barra).Seccion
                sValor = sValor.Replace("A", EVROLIN.Datos.PA_Texto(If(A = 0, 0, _Estr.ColSeccion(A).A)))
            End If
            If InStr(sValor, "D") Then
                'CALCULO AREA MEDIA Y INERCIA
                Dim Material As Integer = _Estr.ColBarras(Barra).Material(_Estr)
                sValor = sValor.Replace("D", EVROLIN.Datos.PA_Texto(If(Material = 0, 0, _Estr.ColSeccion.Materiales(Material).Ro(_Estr.Ud_Fza, _Estr.Ud_Longitud))))
            End If
            DimeValor = EVROLIN.Datos.PA_Numero(sValor)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Start position of the load. For a point load, a value beyond the bar length is reported and
    ''' clamped to that length, using the length DimeValor passes back.
    ''' </summary>
    Public ReadOnly Property L1 As Double
        Get
            Dim [Long] As Double = 0
            Dim Valor As Double = DimeValor(_sL1, [Long])
            Select Case Tipo
                Case TiposCarga.Puntual
                    If Valor > [Long] Then
                        MsgBox("BARRA: " & Barra & ". La distancia de la carga puntual es mayor que la longitud de la barra.")
                        Return [Long]
                    End If
            End Select
            Return Valor
        End Get
    End Property
    Public ReadOnly Property L2 As Double
        Get
            ' L2, V2 and V1 are evaluated with no range checks.
            Dim [Long] As Double = 0
            Return DimeValor(_sL2, [Long])
        End Get
    End Property
    Public ReadOnly Property V2 As Double
        Get
            Dim [Long] As Double = 0
            Return DimeValor(_sV2, [Long])
        End Get
    End Property
    Public ReadOnly Property V1 As Double
        Get
            Dim [Long] As Double = 0
            Return DimeValor(_sV1, [Long])
        End Get
    End Property
    Public Property Tipo As TiposCarga
    Public Property Direccion As Integer
    ''' <summary>
    ''' Index into ColBarras of the loaded bar. It must be set before any value property is read,
    ''' because DimeValor looks the bar up by it.
    ''' </summary>
    Public Property Barra As Integer

    ''' <summary>
    ''' Every value is evaluated against this structure, so a load always needs one.
    ''' </summary>
    Public Sub New(ByRef Estr As ClEstructura)
        _Estr = Estr
    End Sub

End Class
