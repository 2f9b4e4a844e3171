' Computes ultimate resultants of a cross-section by integrating a strain plane over it, and
' builds interaction and moment–curvature diagrams from those resultants. CalculaNuMu_T does the
' integration. It slices each contour's compressed part through CalculaRebanadas and
' CalculaFuerzaRebanada, then adds every reinforcement layer, working in tonnes with cm levers.
' Wrappers convert to kN, choose units or rotate the moments. The shared builders rotate a copy of
' the section for each angle, create a fresh ELU per angle through AsignaDatos, and sweep the
' neutral-axis depth or the curvature. The cut and safety-factor functions interpolate the stored
' diagrams at a given axial force and direction.
Imports MITEVEX
Imports SW.Util
Imports EVROLIN
Imports BelreMex
Imports BelreMex.EHE08
Imports BelreMex.CMaterial
Imports TallaVik.Extensiones

''' <summary>
''' An instance holds the section, subsection, slice count and design situation stored by
''' AsignaDatos, and every instance calculation reads them, so AsignaDatos or the properties must be
''' set first. The shared diagram functions build their own instances, one per angle, and hand the
''' first back through EU or EU1.
''' </summary>
Public Class ELU

    ''' <summary>
    ''' Slice count per contour, read through NumeroDivisiones, which replaces a stored value of
    ''' zero or less with 100 on first read.
    ''' </summary>
    Private _NumeroDivisiones As Integer
    Private _Seccion As ClSeccion
    ''' <summary>
    ''' A value of zero or less makes CalculaNuMu_T integrate the whole section's contours. A
    ''' positive value selects that subsection's contours and is also passed to the section's
    ''' geometry queries.
    ''' </summary>
    Private _SubSeccion As Integer
    ''' <summary>
    ''' Design situation handed to every material stress call, so the same strain plane gives
    ''' different forces in different situations.
    ''' </summary>
    Private _Situacion As TiposSituacion
    ''' <summary>
    ''' Section actually integrated by the last successful CalculaNuMu_T. It is the trimmed clone
    ''' when tensioned concrete is removed, otherwise the same object as Seccion. A failed call
    ''' leaves the previous value in place.
    ''' </summary>
    Public Property SeccUltimoCalculo As ClSeccion
    Public Property Seccion() As ClSeccion
        Get
            ' Plain access to the stored section; setting it replaces what AsignaDatos stored and
            ' triggers no recalculation.
            Seccion = _Seccion
        End Get
        Set(ByVal Value As ClSeccion)
            _Seccion = Value
        End Set
    End Property

    Public Property z_Subseccion() As Integer
        Get
            ' Same backing field as the subsection passed to AsignaDatos, so either route changes
            ' which contours are integrated.
            z_Subseccion = _SubSeccion
        End Get
        Set(ByVal Value As Integer)
            _SubSeccion = Value
        End Set
    End Property

#Region " Datos de control del cálculo "

    Public Property NumeroDivisiones() As Integer
        Get
            ' The default is written back to the field, so after one read a zero or negative value
            ' stays corrected. The count sizes the slice arrays in CalculaNuMu_T; for example, 100
            ' slices and 3 contours give arrays of 301 entries.
            If _NumeroDivisiones <= 0 Then _NumeroDivisiones = 100
            NumeroDivisiones = (_NumeroDivisiones)
        End Get
        Set(ByVal Value As Integer)
            _NumeroDivisiones = Value
        End Set
    End Property
#End Region

#Region " Tipos privados "

    ''' <summary>
    ''' Result record for one strain state. N is the axial resultant, M_y and M_z are the moment
    ''' components, and M and Ro (the magnitude and the angle in radians) are filled by CalculaRo.
    ''' Pld_m is a clone of the plane used. In moment–curvature diagrams N holds the curvature times
    ''' 1000 instead of an axial force.
    ''' </summary>
    Structure AccionesNormales
        Public N As Double
        Public M_y As Double
        Public M_z As Double
        Public M As Double
        Public Ro As Double
        Public Pld_m As ClPlanoDeformacion

        ' Desarrollo ACI
        Public PhiAci As Double

    End Structure

    ''' <summary>
    ''' Running envelope of diagram points. The builders seed each maximum with -999999999 and each
    ''' minimum with 999999999, so the first point passed to ComprobarMinimos sets every bound.
    ''' </summary>
    Public Structure Maximos
        Public N_Max As Double
        Public N_Min As Double
        Public My_Max As Double
        Public My_Min As Double
        Public Mz_Max As Double
        Public Mz_Min As Double
        Public M_Max As Double
        Public M_Min As Double
    End Structure

#End Region

#Region " Constructor "


    ''' <summary>
    ''' Stores the inputs for later instance calculations without checking them; a zero or negative
    ''' division count is only corrected when NumeroDivisiones is read. On an exception a message
    ''' box is shown and the Boolean default False is returned.
    ''' </summary>
    Public Function AsignaDatos(ByRef DefSeccion As ClSeccion, ByVal SubSeccion As Integer, ByRef NumDivisiones As Integer, ByVal SituacionProyecto As TiposSituacion) As Boolean
        Try
            _Seccion = DefSeccion
            _SubSeccion = SubSeccion
            _NumeroDivisiones = NumDivisiones
            _Situacion = SituacionProyecto
            AsignaDatos = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region

#Region " Cálculo tensional "


    ''' <summary>
    ''' Returns the section seen in axes turned by TetaGrados: a copy made by
    ''' ColSecciones.CopiaSeccion and turned by the negative angle. At zero degrees the input object
    ''' itself comes back, so later changes such as CalcularPropiedades in the diagram builders act
    ''' on the caller's section. Returns Nothing after showing an exception.
    ''' </summary>
    Public Shared Function DimeSeccionCalculo(ByRef Seccion As ClSeccion, ByVal TetaGrados As Double) As ClSeccion
        Try
            If TetaGrados = 0 Then
                DimeSeccionCalculo = Seccion
                Exit Function
            End If
            Dim nS As New ClSeccion
            ColSecciones.CopiaSeccion(Seccion, nS)
            nS.Girar(-TetaGrados)

            DimeSeccionCalculo = (nS)
        Catch ex As Exception
            MostrarError(ex)
            DimeSeccionCalculo = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Builds an elastic strain plane for given forces. The linear formula N/A + M·y/I is evaluated
    ''' at the fibre -s from the centroid (s = VG_m) and at the fibre CantoMax - s, each value is
    ''' divided by E, and the plane is fixed by where the line through the two values crosses zero.
    ''' </summary>
    Private Function CalculoElastico_kN(ByRef Esfuerzos As AccionesNormales, ByVal Situacion As TiposSituacion) As Boolean
        Try
            Dim aa As Double = _Seccion.A
            Dim Ix As Double = _Seccion.I1
            Dim Iy As Double = _Seccion.I2
            Dim Vsup As Double = _Seccion.CantoMax

            Dim s As Double = _Seccion.VG_m

            ' Calculos elásticos
            Dim EpsElastico1 As Double
            Dim EpsElastico2 As Double

            ' Fibre at -s; the moment terms use I1 for M_y and I2 for M_z, both with the same
            ' lever.
            EpsElastico1 = Esfuerzos.N / aa + Esfuerzos.M_y * -s / Ix + Esfuerzos.M_z * -s / Iy

            Dim fyd_Pasivo As Double
            Dim fyd_Activo As Double
            Select Case _Seccion.Material.Tipo
                Case TipoMaterial.Acero
                    fyd_Pasivo = CType(_Seccion.Material.AE, BelreMex.EHE08.Acero).fyd_Nmm2(Situacion)
                    fyd_Activo = fyd_Pasivo
                Case TipoMaterial.Pretensado
                    fyd_Pasivo = 0
                    fyd_Activo = CType(_Seccion.Material.AceroActivo, BelreMex.EHE08.Acero).fyd_Nmm2(Situacion)
            End Select

            If EpsElastico1 > _Seccion.Material.Eps_u_C Then

            End If
            ' Fibre at CantoMax - s, so the two fibres are Vsup apart.
            EpsElastico2 = Esfuerzos.N / aa + Esfuerzos.M_y * (Vsup - s) / Ix + Esfuerzos.M_z * (Vsup - s) / Iy

            Dim Tens1_Nmm2 As Double
            Dim Tens2_Nmm2 As Double
            Dim ea As Double
            Dim Xe As Double
            Tens1_Nmm2 = EpsElastico1 / _Seccion.Material.E_Nmm2
            Tens2_Nmm2 = EpsElastico2 / _Seccion.Material.E_Nmm2
            ea = Esfuerzos.N / aa / _Seccion.Material.E_Nmm2

            Dim Curv As Double
            ' Equal fibre values mean a uniform state: zero curvature and a very distant neutral
            ' axis given by the large sentinel depth.
            If Tens2_Nmm2 - Tens1_Nmm2 = 0 Then
                Curv = 0
                Xe = 9999999
            Else
                ' Zero crossing by similar triangles, measured from the first fibre. Example:
                ' values -1 and 3 over Vsup = 0.4 give Xe = 1 × 0.4 / 4 = 0.1 and Curv = 1 / 0.1 =
                ' 10.
                Xe = -Tens1_Nmm2 * Vsup / (Tens2_Nmm2 - Tens1_Nmm2)
                Curv = -Tens1_Nmm2 / Xe
            End If

            ' The result is written into the caller's Pld_m; ea is the axial-only term N/(A·E)
            ' used as the plane's third value.
            Esfuerzos.Pld_m.CambiarCurvatura_XFN(Xe, Curv, ea)

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Widens the envelope MaxMin with one result. Each of the eight bounds is compared on its own,
    ''' so a single point can raise a maximum and lower a minimum at once. Without the callers'
    ''' seeding, an envelope of all-negative values would keep a maximum of 0.
    ''' </summary>
    Private Shared Function ComprobarMinimos(ByVal EsfUltimos As AccionesNormales, ByRef MaxMin As Maximos) As Boolean
        Try

            If (EsfUltimos.N > MaxMin.N_Max) Then MaxMin.N_Max = EsfUltimos.N
            If (EsfUltimos.N < MaxMin.N_Min) Then MaxMin.N_Min = EsfUltimos.N
            If (EsfUltimos.M_y > MaxMin.My_Max) Then MaxMin.My_Max = EsfUltimos.M_y
            If (EsfUltimos.M_y < MaxMin.My_Min) Then MaxMin.My_Min = EsfUltimos.M_y
            If (EsfUltimos.M_z > MaxMin.Mz_Max) Then MaxMin.Mz_Max = EsfUltimos.M_z
            If (EsfUltimos.M_z < MaxMin.Mz_Min) Then MaxMin.Mz_Min = EsfUltimos.M_z
            If (EsfUltimos.M > MaxMin.M_Max) Then MaxMin.M_Max = EsfUltimos.M
            If (EsfUltimos.M < MaxMin.M_Min) Then MaxMin.M_Min = EsfUltimos.M

            ComprobarMinimos = True
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Runs CalculaNuMu_T and converts its results to kN by multiplying N, M_y, M_z and the
    ''' per-contour axial forces by gl_g. PhiAci passes through unchanged, and M and Ro are rebuilt
    ''' by CalculaRo from the converted components. Outputs are zeroed first, so a failure leaves
    ''' zero forces and a False return.
    ''' </summary>
    Public Function CalculaNuMu_kN(ByRef PLD_m As ClPlanoDeformacion,
                                   ByRef EsfuerzosUltimos_kN As AccionesNormales,
                                   ByVal EliminarHormigonTraccionado As Boolean,
                                   Optional ByRef R_Dominio As Integer = Nothing,
                                   Optional ByRef DefMaxAcero As Double = Nothing,
                                   Optional ByRef AxilContornos As Double() = Nothing,
                                   Optional ByVal DefPretensado As Double = Nothing,
                                   Optional ByVal Presol_Subseccion As Integer = Nothing,
                                   Optional ByVal Presol_Curvatura As Double = Nothing,
                                   Optional ByVal Presol_EpsG As Double = Nothing,
                                   Optional UsarResistenciasCaracteristicas As Boolean = Nothing,
                                   Optional ByRef RespRompe As Boolean = Nothing,
                                   Optional ByVal FLog As FListaMensajes = Nothing
                                   ) As Boolean
        Try

            EsfuerzosUltimos_kN.N = 0 : EsfuerzosUltimos_kN.M_y = 0 : EsfuerzosUltimos_kN.M_z = 0
            EsfuerzosUltimos_kN.M = 0 : EsfuerzosUltimos_kN.Ro = 0

            ' Calculamos en Tm
            Dim EsfUltimos_T As New AccionesNormales
            If CalculaNuMu_T(PLD_m, EsfUltimos_T, EliminarHormigonTraccionado, R_Dominio, DefMaxAcero,
                             AxilContornos, DefPretensado, Presol_Subseccion, Presol_Curvatura, Presol_EpsG, UsarResistenciasCaracteristicas, RespRompe, FLog) Then

                EsfuerzosUltimos_kN.PhiAci = EsfUltimos_T.PhiAci
                EsfuerzosUltimos_kN.N = EsfUltimos_T.N * gl_g
                EsfuerzosUltimos_kN.M_y = EsfUltimos_T.M_y * gl_g
                EsfuerzosUltimos_kN.M_z = EsfUltimos_T.M_z * gl_g
                ' Contours are numbered from 1, so index 0 is left unscaled. The array is
                ' converted in place, so the caller's copy ends up in kN.
                For i As Integer = 1 To AxilContornos.GetUpperBound(0)
                    AxilContornos(i) = AxilContornos(i) * gl_g
                Next i
                ' A clone is stored so that later moves of the caller's plane, such as the next
                ' CambiarCurvatura_XFN in the iterative solvers, do not alter this result.
                EsfuerzosUltimos_kN.Pld_m = PLD_m.Clonar

                ' Actualizamos el momento y la inclinación
                CalculaNuMu_kN = CalculaRo(EsfuerzosUltimos_kN)

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Calcula el Nu, Mu y AxilContornos para un determinado Plano de deformación último
    ''' </summary>
    ''' <param name="PLD_m"></param>
    ''' <param name="EsfuerzosUltimos_T"></param>
    ''' <param name="EliminarHormigonTraccionado"></param>
    ''' <param name="DefMaxAcero"></param>
    ''' <param name="AxilContornos">Devuelve el axil en T de cada contorno de la sección</param>
    ''' <param name="DefPretensado"></param>
    ''' <param name="Presol_Subseccion"></param>
    ''' <param name="Presol_Curvatura"></param>
    ''' <param name="Presol_EpsG"></param>
    ''' <param name="FLog"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CalculaNuMu_T(ByRef PLD_m As ClPlanoDeformacion,
                               ByRef EsfuerzosUltimos_T As AccionesNormales,
                               ByVal EliminarHormigonTraccionado As Boolean,
                               Optional ByRef R_Dominio As Integer = Nothing,
                               Optional ByRef DefMaxAcero As Double = Nothing,
                               Optional ByRef AxilContornos As Double() = Nothing,
                               Optional ByVal DefPretensado As Double = Nothing,
                               Optional ByVal Presol_Subseccion As Integer = Nothing,
                               Optional ByVal Presol_Curvatura As Double = Nothing,
                               Optional ByVal Presol_EpsG As Double = Nothing,
                               Optional UsarResistenciasCaracteristicas As Boolean = Nothing,
                               Optional ByRef RespRompe As Boolean = Nothing,
                               Optional ByVal FLog As FListaMensajes = Nothing
                               ) As Boolean
        ' Integration makes three passes over the contours. Concrete and steel-material contours
        ' are cut into slices by CalculaRebanadas, which fills the shared arrays DC_cm, FC_T and
        ' SEP_cm. The slice forces are then summed into N and into moments about the centroid
        ' depth dg, and each reinforcement layer adds stress times area. Levers are in cm and
        ' forces in tonnes, so the moments are divided by 100 at the end. Returns False after a
        ' message box on an exception, and silently when no section is stored.
        Try
            ' Inicializamos la respuesta
            RespRompe = False

            ' Passed as the second argument of every reinforcement stress call below; it stays
            ' True throughout.
            Dim SoloHormigonCalculo As Boolean = True
            ' Reset before the early exit, so a caller never reads a value left from a previous
            ' call.
            DefMaxAcero = 0
            If _Seccion Is Nothing Then Exit Function

            ' Si el contorno no tiene definido material, usará el de la sección

            Dim Secc As ClSeccion
            Dim PLD_mCalculo As ClPlanoDeformacion

            Dim dg, CantoH, ArmaduraCantoUtil, X_FN As Double

            '---------------------------------------------------------------------------------------
            ' Obtenemos las variables de cálculo
            '---------------------------------------------------------------------------------------

            If EliminarHormigonTraccionado Then
                ' Works on a clone, so the stored section keeps its tensioned concrete for the
                ' next call.
                Secc = _Seccion.Clonar

                ' Recortamos el hormigón traccionado
                Dim yMin As Double = Secc.VMinCalc_m(0)
                ' X_FN is measured from the lowest fibre, so adding VMinCalc_m gives the
                ' neutral-axis level in section coordinates. It is then converted from metres into
                ' the section's own length unit for the cut.
                Dim X_Neutra As Double = PLD_m.X_FN + yMin
                Dim UN_X_Neutra As Double = BelreMex.EHE08.CalculaUnidades(TiposUnidades.Metros, X_Neutra, "m", Secc.UdLon)
                Secc = Secc.RecortarSeccionSoloHormigon(999999, -999999, UN_X_Neutra, -999999, 0)

                ' Calculamos su fibra neutra actual
                Secc.CalcularPropiedades(, , _SubSeccion)
                Dim VMin As Double = Secc.VMinCalc_m(0)
                Dim dgActual As Double = Secc.VG_m - X_Neutra

                ' The new plane copies curvature, Eps_G and angle from PLD_m. It takes its
                ' centroid, lower and upper bounds from the trimmed copy, with dgActual as the
                ' centroid's offset from the neutral-axis level.
                PLD_mCalculo = New ClPlanoDeformacion(Secc.VG_m, VMin, Secc.VMaxCalc_m(0), dgActual, PLD_m.Curvatura, PLD_m.Eps_G, PLD_m.TetaGrados)
                If FLog IsNot Nothing Then FLog.NuevaLinea("")
                If FLog IsNot Nothing Then FLog.NuevaLinea("Eliminado hormigón traccionado:")

            Else
                Secc = _Seccion
                PLD_mCalculo = PLD_m
            End If
            ' dg is the centroid's height above the lowest fibre in cm and is the reference for
            ' every y lever below. Example: V_G = 0.30 m and V_Min = 0 give dg = 30 cm, so a slice
            ' centred at 10 cm has a lever of 20 cm.
            dg = (PLD_mCalculo.V_G - PLD_mCalculo.V_Min) * 100
            CantoH = PLD_mCalculo.CantoH * 100
            ArmaduraCantoUtil = Secc.ArmaduraCantoUtil_m * 100
            X_FN = PLD_mCalculo.X_FN * 100

            ' The domain comes from the plane actually integrated, which is the rebuilt plane when
            ' tensioned concrete was removed.
            R_Dominio = PLD_mCalculo.Dominio

            If EliminarHormigonTraccionado And FLog IsNot Nothing Then
                FLog.NuevaLinea("· Prof.g  =" & Format(dg) & " cm")
                FLog.NuevaLinea("· Prof.fn =" & Format(X_FN) & " cm")
            End If

            '-------------------------------------------------------------------------------------------
            ' Crear la matriz de N de cálculo
            '-------------------------------------------------------------------------------------------
            Dim NumRebanadas As Integer = NumeroDivisiones
            Dim ColContornos As ColContornos
            ' A subsection number of zero or less integrates the whole section.
            If _SubSeccion <= 0 Then
                ColContornos = Secc.ColContornos
            Else
                ColContornos = Secc.ColSubsecciones(_SubSeccion).ColContornos
            End If
            Dim NumContornos As Integer = ColContornos.Count

            ' ReDim discards the caller's contents. Entries are indexed 1..NumContornos by contour
            ' number, and index 0 stays zero.
            ReDim AxilContornos(NumContornos)

            ' Contour c uses slice indices (c-1)·NumRebanadas+1 to c·NumRebanadas, and index 0 is
            ' unused. Entries of skipped contours stay zero, so they add nothing to the sums
            ' below.
            Dim DC_cm(NumRebanadas * NumContornos) As Double    ' Distancia del centro de cada rebanada
            Dim FC_T(NumRebanadas * NumContornos) As Double     ' Fuerza de cada rebanada
            Dim SEP_cm(NumRebanadas * NumContornos) As Double   ' Separacion vertical de cada rebanada del centro de gravedad

            ' Presentar las deformaciones especificas de los extremos
            If FLog IsNot Nothing Then FLog.NuevaLinea("")
            If FLog IsNot Nothing Then FLog.NuevaLinea("")
            ' The log shows the plane strain at the centroid depth dg, in per mille, and the
            ' curvature before the contour tables.
            If FLog IsNot Nothing Then FLog.NuevaLinea("·Deformación    ℇg    = " & Format(PLD_mCalculo.Deformacion(dg / 100) * 1000, "0.00##") & "‰")
            If FLog IsNot Nothing Then FLog.NuevaLinea("·Curvatura      1/r   = " & Format(PLD_mCalculo.Curvatura) & " /m")
            If FLog IsNot Nothing Then FLog.NuevaLinea("")

            '----------------------------------------------------------------------------------------
            ' Para cada contorno de la seccion
            '----------------------------------------------------------------------------------------
            For c As Integer = 1 To ColContornos.Count
                ' Each contour uses its own material and falls back to the section's material.
                Dim aCont As ClContorno = ColContornos(c)
                Dim AMaterialCalculo As CMaterial
                AMaterialCalculo = aCont.Material
                If AMaterialCalculo Is Nothing Then AMaterialCalculo = Secc.Material

                ' Si no tiene material ignorar el contorno
                If AMaterialCalculo Is Nothing Then
                    If FLog IsNot Nothing Then FLog.NuevaLinea("* Contorno " & c & ": No tiene material definido. Se ignorará en el cálculo")
                    Continue For
                End If

                ' Presolicitation strain applies only to contours the section reports as
                ' presolicited for the given subsection, curvature and strain.
                Dim PresolicitadoContorno As Boolean = Secc.ElContornoEstaPresolicitado(ColContornos(c), Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
                If FLog IsNot Nothing Then
                    If PresolicitadoContorno Then FLog.NuevaLinea("  Presolicitación: Subsección:" & Presol_Subseccion & "  Curvartura 1/r:" & Presol_Curvatura & "/m      Deformación ℇg:" & Presol_EpsG)
                End If

                'Si no hay parte comprimida de hormigón, salta al siguiente contorno


                Dim CantoRebanadear_cm As Double = 0
                ' Concrete contours are sliced only over the compressed depth returned by the
                ' norm's concrete model (ACI or the default), so a compressed depth of zero or
                ' less skips their slices. Steel contours are sliced over the whole depth CantoH.
                ' Any other material type leaves the depth at zero and contributes no slices.
                Select Case AMaterialCalculo.Tipo
                    Case TipoMaterial.Hormigon, TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado
                        Dim X_Comp As Double
                        Select Case AMaterialCalculo.Norma
                            Case Normativas.ACI
                                X_Comp = AMaterialCalculo.HormigonAci.X_ParteComprimida(CantoH, X_FN)
                            Case Else
                                X_Comp = AMaterialCalculo.Hormigon.X_ParteComprimida(CantoH, X_FN)
                        End Select

                        CantoRebanadear_cm = X_Comp
                    Case TipoMaterial.Acero
                        CantoRebanadear_cm = CantoH
                End Select

                ' Reinforcement layers are handled in the later pass, so skipping the slicing here
                ' does not skip a contour's bars.
                If CantoRebanadear_cm > 0 Then

                    '   Crear la matriz de N de cálculo
                    Dim IndiceAnterior As Integer = 0

                    Dim ePresolDESP As Double = 0
                    Dim uCurvPresolDESP As Double = 0

                    If PresolicitadoContorno Then
                        ePresolDESP = Presol_EpsG
                        uCurvPresolDESP = Presol_Curvatura
                    Else
                        ePresolDESP = 0
                        uCurvPresolDESP = 0
                    End If

                    ' Evaluamos las rebanadas
                    Dim RespRompeRebanadas As Boolean = False

                    ' AxilContornos(c) receives the sum of this contour's slice forces, and the
                    ' bar forces are added to it in the next pass.
                    CalculaRebanadas(ColContornos(c), c, AMaterialCalculo,
                                     PLD_mCalculo, IndiceAnterior, X_FN, CantoH, ArmaduraCantoUtil, CantoRebanadear_cm, NumRebanadas, DC_cm, FC_T, SEP_cm,
                                     AxilContornos(c), ePresolDESP, uCurvPresolDESP,
                                     UsarResistenciasCaracteristicas,
                                     RespRompeRebanadas, FLog)

                    ' A break reported by any slice marks the whole section as broken; nothing
                    ' later in this method clears the flag.
                    If RespRompeRebanadas Then
                        RespRompe = True
                    End If
                End If
                aCont = Nothing
            Next

            '------------------------------------------------------------------------------------------
            ' Calculo de desplazamientos verticales
            '------------------------------------------------------------------------------------------

            EsfuerzosUltimos_T.M = 0
            ' Resultants are rebuilt from zero, discarding whatever the ByRef argument held.
            EsfuerzosUltimos_T.M_y = 0
            EsfuerzosUltimos_T.M_z = 0
            EsfuerzosUltimos_T.N = 0
            EsfuerzosUltimos_T.Ro = 0

            ' M_y sums force times (dg - DC_cm), so slices on either side of the centroid level
            ' give levers of opposite sign; M_z uses the stored SEP_cm lever. Both stay in T·cm
            ' until the division by 100 further down.
            For C1 As Integer = 1 To NumRebanadas * NumContornos
                EsfuerzosUltimos_T.N += FC_T(C1)
                EsfuerzosUltimos_T.M_y += (FC_T(C1) * (dg - DC_cm(C1)))
                EsfuerzosUltimos_T.M_z += (FC_T(C1) * SEP_cm(C1))
                If FLog IsNot Nothing Then

                End If
            Next

            ' Eliminar el punto de cortante inferior, colocado al 50%
            Dim SinCortante As Boolean = False

            '------------------------------------------------------------------------------------------
            ' Calculo de momentos nulos para los taladros vacíos
            '------------------------------------------------------------------------------------------
            For n As Integer = 1 To ColContornos.Count
                ' Second pass: only contours whose effective material, their own or the section's,
                ' has passive or active steel contribute bar forces.
                Dim aCont As ClContorno = ColContornos(n)

                Dim PresolicitadoContorno As Boolean = Secc.ElContornoEstaPresolicitado(ColContornos(n), Presol_Subseccion, Presol_Curvatura, Presol_EpsG)


                Dim Material As CMaterial
                If aCont.Material Is Nothing Then Material = Secc.Material Else Material = aCont.Material

                If Material Is Nothing OrElse (Material.AceroPasivo Is Nothing And Material.AceroActivo Is Nothing) Then Continue For


                Dim DesplasamientoIniPreten As Boolean
                ' A material with active steel and no passive steel is treated as prestressed: its
                ' bars use the active steel law and have DefPretensado subtracted. When passive
                ' steel is present, the passive law is used.
                If Material.AceroPasivo Is Nothing Then DesplasamientoIniPreten = True Else DesplasamientoIniPreten = False

                '-------------------------------------------------------------------------------------------
                ' Para cada Acero
                '-------------------------------------------------------------------------------------------
                Dim AxilContorno As Double = 0
                For c As Integer = 1 To aCont.Armadura_Numero

                    ' Obtenemos el canto útil de cada capa de armadura
                    Dim DistFibraSup As Double = aCont(c).DistFibraSup_m
                    ' cu is the bar's stored distance DistFibraSup_m in cm, and the y lever is
                    ' measured from dg to it.
                    Dim cu As Double = DistFibraSup * 100
                    Dim EpsiCalculo As Double
                    ' Strain at the bar from the integrated plane, with the same sign flip applied
                    ' to concrete slices.
                    EpsiCalculo = -PLD_mCalculo.Deformacion(DistFibraSup)

                    ' Marcamos la deformacion minima de compresión (lo más negativa)
                    ' en el acero, sólo si la armdura está traccionada (Eps < 0 )
                    If SinCortante = False Or (-EpsiCalculo > DefMaxAcero) Then
                        DefMaxAcero = -EpsiCalculo
                        SinCortante = True

                        If FLog IsNot Nothing Then
                            FLog.NuevaLinea("")
                            FLog.NuevaLinea(STR_PonEspacios("Contorno", 12) & " " &
                                            STR_PonEspacios("Material", 12) & " " &
                                            STR_PonEspacios("pr.redo.(cm)", 12, True) & " " &
                                            STR_PonEspacios("ø(mm)", 12, True) & " " &
                                            STR_PonEspacios("Area(cm2)", 12, True) & " " &
                                            STR_PonEspacios("ε.calc(‰)", 12, True) & " " &
                                            STR_PonEspacios("Tens.(T/cm2)", 12, True) & " " &
                                            STR_PonEspacios("N(T)", 12, True) & " " &
                                            STR_PonEspacios("Brazo,y(cm)", 12, True) & " " &
                                            STR_PonEspacios("My(m·T)", 12, True) & " " &
                                            STR_PonEspacios("Brazo,z(cm)", 12, True) & " " &
                                            STR_PonEspacios("Mz(m·T)", 12, True))

                            FLog.NuevaLinea(STR_PonEspacios("--------", 12) & " " &
                                            STR_PonEspacios("--------", 12) & " " &
                                            STR_PonEspacios("------------", 12, True) & " " &
                                            STR_PonEspacios("-----", 12, True) & " " &
                                            STR_PonEspacios("---------", 12, True) & " " &
                                            STR_PonEspacios("----", 12, True) & " " &
                                            STR_PonEspacios("------------", 12, True) & " " &
                                            STR_PonEspacios("----", 12, True) & " " &
                                            STR_PonEspacios("-----------", 12, True) & " " &
                                            STR_PonEspacios("-------", 12, True) & " " &
                                            STR_PonEspacios("-----------", 12, True) & " " &
                                            STR_PonEspacios("-------", 12, True))
                        End If
                    End If

                    ' Obtenemos el esfuerzo en el acero
                    Dim EpsPresolicitado As Double
                    If PresolicitadoContorno Then
                        ' Example: Presol_EpsG = 0.001, Presol_Curvatura = 0.002 /m and X_G -
                        ' DistFibraSup = -0.2 m give 0.001 - 0.0004 = 0.0006, which is removed
                        ' from the bar strain.
                        EpsPresolicitado = Presol_EpsG + Presol_Curvatura * (PLD_mCalculo.X_G - DistFibraSup)
                    Else
                        EpsPresolicitado = 0
                    End If
                    Dim EsLimite As Boolean = False

                    ' Calcular las tensiones del acero

                    Dim Tension_Tcm2 As Double
                    Dim EpsActivos As Double

                    If DesplasamientoIniPreten Then
                        ' Example: EpsiCalculo = 0.004, DefPretensado = 0.006 and no
                        ' presolicitation give EpsActivos = -0.002, which is passed to the active
                        ' steel law.
                        EpsActivos = EpsiCalculo - DefPretensado - EpsPresolicitado
                        Tension_Tcm2 = CType(Material.AceroActivo, BelreMex.EHE08.Acero).Tension_Tcm2(_Situacion, SoloHormigonCalculo, EpsActivos, EsLimite, UsarResistenciasCaracteristicas)
                    Else
                        EpsActivos = EpsiCalculo - EpsPresolicitado
                        Tension_Tcm2 = CType(Material.AceroPasivo, BelreMex.EHE08.Acero).Tension_Tcm2(_Situacion, SoloHormigonCalculo, EpsActivos, EsLimite, UsarResistenciasCaracteristicas)
                    End If

                    ' EsLimite is set by the steel law, and any bar at its limit marks the section
                    ' as broken.
                    If EsLimite Then RespRompe = True

                    Dim Esf As Double
                    ' Stress in T/cm² times bar area in cm² gives the bar force in tonnes. Its y
                    ' lever is dg - cu in cm and its z lever is SepVerticalG_m converted to cm,
                    ' matching the slice sums.
                    Esf = Tension_Tcm2 * aCont(c).As_cm2
                    AxilContorno += Esf

                    EsfuerzosUltimos_T.N += Esf
                    EsfuerzosUltimos_T.M_y += Esf * (dg - cu)
                    EsfuerzosUltimos_T.M_z += Esf * aCont(c).SepVerticalG_m * 100

                    If FLog IsNot Nothing Then
                        Dim linea As String = STR_PonEspacios("(" & n & ")" & ColContornos(n).Nombre, 12)
                        linea = linea & " " & STR_PonEspacios(Material.Nombre, 12)
                        linea = linea & " " & STR_PonEspacios(Format(cu, "0.0000"), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(aCont(c).Diametro_mm), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(aCont(c).As_cm2, "0.0000"), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(EpsActivos * 1000, "0.0000"), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(Tension_Tcm2, "0.0000"), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(Esf, "0.0000"), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(dg - cu, "0.0000"), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(Esf * (dg - cu) / 100, "0.0000"), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(aCont(c).SepVerticalG_m * 100, "0.0000"), 12, True)
                        linea = linea & " " & STR_PonEspacios(Format(Esf * (aCont(c).SepVerticalG_m), "0.0000"), 12, True)
                        FLog.NuevaLinea(linea)
                    End If
                Next c

                ' Bar forces are added to the slice total that CalculaRebanadas already stored for
                ' this contour.
                AxilContornos(n) += AxilContorno

                aCont = Nothing
            Next


            '---------------------------------------------------------------------------
            ' Corregir momentos y asignar la salida
            '---------------------------------------------------------------------------


            If FLog IsNot Nothing Then
                ' Summary table of each contour's axial force in tonnes and, through gl_g, in kN.
                For ei As Integer = 1 To ColContornos.Count
                    If ei = 1 Then
                        FLog.NuevaLinea("")
                        FLog.NuevaLinea(STR_PonEspacios("Contorno", 25) & " " & STR_PonEspacios("N(T)", 12, True) & " " & STR_PonEspacios("N(kN)", 12, True))
                    End If
                    Dim linea As String = STR_PonEspacios("(" & ei & ")" & ColContornos(ei).Nombre, 25)
                    linea = linea & " " & STR_PonEspacios(Format(AxilContornos(ei), "0.00"), 12, True)
                    linea = linea & " " & STR_PonEspacios(Format(AxilContornos(ei) * gl_g, "0.00"), 12, True)
                    FLog.NuevaLinea(linea)
                Next
            End If

            ' Corregir momentos y asignar la salida
            EsfuerzosUltimos_T.M_y = EsfuerzosUltimos_T.M_y / 100
            ' Both levers were in cm, so dividing by 100 turns T·cm into m·T. Example: 10 T at a
            ' 20 cm lever sums to 200 and is stored as 2.
            EsfuerzosUltimos_T.M_z = EsfuerzosUltimos_T.M_z / 100

            ' Momentos resultantes y ángulo de la resultante
            EsfuerzosUltimos_T.Pld_m = PLD_mCalculo.Clonar
            ' CalculaRo fills M and Ro from the m·T components before PhiAci is derived from
            ' DefMaxAcero.
            CalculaRo(EsfuerzosUltimos_T)

            ' 18-8-2016 Actualizamos el coeficiente PhiAci (ACI)
            EsfuerzosUltimos_T.PhiAci = BelreMex.ACI08.Hormigon.PhiMinoracion(DefMaxAcero)

            ' 02-2017 Si todo ha ido bien, sobrescribimos la sección del la última llamada
            SeccUltimoCalculo = Secc
            CalculaNuMu_T = True

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="Contorno">Ese contorno</param>
    ''' <param name="NumContorno">Número del contorno para identificar posiciones</param>
    ''' <param name="MaterialCalculo">Material del contorno</param>
    ''' <param name="IndiceAnterior">Un número a partir del cual empieza a numerar las rebanadas calculadas</param>
    ''' <param name="XFN_cm">La profundidad de la fibra neutra</param>
    ''' <param name="Canto_cm">El canto total de la sección rebanada</param>
    ''' <param name="CantoUtil_cm">El canto útil de la sección rebanada</param>
    ''' <param name="CantoRebanadear_cm">El canto total del contorno a rebanar</param>
    ''' <param name="NP">Número de Rebanadas</param>
    ''' <param name="DC_cm">Vector de distancias de cada rebanada al canto de la loseta</param>
    ''' <param name="FC_T">Vector de fuerza de cada rebanada</param>
    ''' <param name="SEP_cm">Vector de distancia vertical de cada rebanada respecto al CDG de la sección</param>
    ''' <param name="AxilContorno"></param>
    ''' <param name="Presol_EpsG">Deformacioń ℇg del contorno por presolicitación</param>
    ''' <param name="Presol_Curvatura">Curvatura 1/r del contorno por presolicitaciones</param>
    ''' <param name="UsarResistenciasCaracteristicas"></param>
    ''' <param name="RespRompe"></param>
    ''' <param name="FLog"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CalculaRebanadas(ByRef Contorno As ClContorno, ByVal NumContorno As Integer, ByRef MaterialCalculo As CMaterial, ByRef PLD_m As ClPlanoDeformacion, ByVal IndiceAnterior As Integer,
                                      ByVal XFN_cm As Double, ByVal Canto_cm As Double, ByVal CantoUtil_cm As Double, ByVal CantoRebanadear_cm As Double,
                                      ByRef NP As Integer, ByRef DC_cm() As Double, ByRef FC_T() As Double, ByRef SEP_cm() As Double, ByRef AxilContorno As Double,
                                      ByVal Presol_EpsG As Double, ByVal Presol_Curvatura As Double, Optional UsarResistenciasCaracteristicas As Boolean = Nothing,
                                      Optional ByRef RespRompe As Boolean = Nothing,
                                      Optional ByVal FLog As FListaMensajes = Nothing
                                      ) As Boolean

        ' Inicializammos la respuesta
        RespRompe = False
        ' Cuts one contour into NP equal slices over the band between its limits, clipped to [0,
        ' CantoRebanadear_cm] above _Seccion's lowest fibre for the subsection. Each slice gets
        ' its centre, a width from the contour geometry, the plane strain less any
        ' presolicitation, and a force from CalculaFuerzaRebanada, all written into this contour's
        ' block of the shared arrays. The constant below is passed as CeroSiRompe to every slice
        ' force call.
        Dim SoloHormigonCalculo As Boolean = True

        Try
            Dim Indice As Integer
            Indice = IndiceAnterior

            ' Coeficiente de la sección
            Dim Coef As Double
            ' Coef is forwarded to the contour's limit and width queries.
            Coef = _Seccion.Coef_m

            ' Obtenemos el rango lineal del contorno
            Dim Y1c_cm As Double
            Dim Y2c_cm As Double
            Y1c_cm = (Contorno.VMinCalc_m(Coef) - _Seccion.VMinCalc_m(_SubSeccion)) * 100
            Y2c_cm = (Contorno.VMaxCalc_m(Coef) - _Seccion.VMinCalc_m(_SubSeccion)) * 100

            ' Obtenemos la parte comprimida total

            ' Profundidad en Y para el cálculo
            Dim Y1r_cm As Double
            Dim Y2r_cm As Double


            ' Example: a contour from 10 to 50 cm with a compressed depth of 30 cm is sliced over
            ' 10..30 cm; with NP = 100 each slice is 0.2 cm thick and the first centre is at 10.1
            ' cm.
            Y1r_cm = Math.Max(Y1c_cm, 0)
            Y2r_cm = Math.Min(Y2c_cm, CantoRebanadear_cm)

            Dim dy_cm As Double
            dy_cm = Y2r_cm - Y1r_cm
            Dim UnaRebanada As Double
            UnaRebanada = dy_cm / NP

            Dim PosRelativa As Double
            Dim AxilAcumulado As Double = 0

            Dim Presolicitado As Boolean = False   ' Verdad si se escribe el registro de las rebanadas

            ' Sólo para la presentación
            Dim ysg_m As Double = (_Seccion.VG_m - _Seccion.VMinCalc_m(0)) * 100


            ' The header is written only when logging with at least one slice. The flag set here
            ' then makes CalculaFuerzaRebanada build each slice's log text.
            If FLog IsNot Nothing Then
                If NP > 0 Then
                    Presolicitado = True

                    FLog.NuevaLinea(STR_PonEspacios("Contorno", 12) & " " &
                                    STR_PonEspacios("Material", 12) & " " &
                                    STR_PonEspacios("pr.fibra(cm)", 12, True) & " " &
                                    STR_PonEspacios("Ancho(cm)", 12, True) & " " &
                                    STR_PonEspacios("Espesor(cm)", 12, True) & " " &
                                    STR_PonEspacios("ε(‰)", 12, True) & " " &
                                    STR_PonEspacios("Tens.(T/cm2)", 12, True) & " " &
                                    STR_PonEspacios("N(T)", 12, True) & " " &
                                    STR_PonEspacios("Brazo,y(cm)", 12, True) & " " &
                                    STR_PonEspacios("My(m·T)", 12, True) & " " &
                                    STR_PonEspacios("Brazo,z(cm)", 12, True) & " " &
                                    STR_PonEspacios("Mz(m·T)", 12, True))

                    FLog.NuevaLinea(STR_PonEspacios("--------", 12) & " " &
                                    STR_PonEspacios("--------", 12) & " " &
                                    STR_PonEspacios("------------", 12, True) & " " &
                                    STR_PonEspacios("---------", 12, True) & " " &
                                    STR_PonEspacios("-----------", 12, True) & " " &
                                    STR_PonEspacios("----", 12, True) & " " &
                                    STR_PonEspacios("------------", 12, True) & " " &
                                    STR_PonEspacios("----", 12, True) & " " &
                                    STR_PonEspacios("-----------", 12, True) & " " &
                                    STR_PonEspacios("-------", 12, True) & " " &
                                    STR_PonEspacios("-----------", 12, True) & " " &
                                    STR_PonEspacios("-------", 12, True))
                End If
            End If

            '-------------------------------------------------------------------------------------------
            ' Para cada rebanada
            '-------------------------------------------------------------------------------------------
            Dim LineaExtendida As String = ""
            For rr As Integer = 1 To NP

                ' The centre of slice rr lies (rr - 0.5) slice thicknesses above Y1r_cm.
                PosRelativa = UnaRebanada * rr - UnaRebanada / 2
                Dim SEP_rebanada_relativa_a_la_rebanada As Double = 0
                Dim DCRebanada_cm As Double = Y1r_cm + PosRelativa


                ' Calcular la longitud y la Y

                Dim Ancho_cm As Double
                Dim Y_m As Double
                Y_m = DCRebanada_cm / 100

                Dim y_total_metros As Double
                ' The geometry query needs the absolute level, so the lowest fibre is added back.
                y_total_metros = Y_m + _Seccion.VMinCalc_m(_SubSeccion)

                ' Besides the width, Ancho_m writes a coordinate into
                ' SEP_rebanada_relativa_a_la_rebanada, which becomes the slice's z lever once UG_m
                ' is subtracted.
                Ancho_cm =
                Contorno.Ancho_m(_Seccion.Coef_m, y_total_metros, 99999, -99999, SEP_rebanada_relativa_a_la_rebanada) * 100

                ' Deformación unitaria del hormigón
                Dim EpsiCalculo As Double
                ' Zero-width slices get zero strain and zero force, but their centre is still
                ' stored in DC_cm.
                If Ancho_cm <> 0 Then
                    EpsiCalculo = -PLD_m.Deformacion(Y_m)
                    ' Empty branch: without presolicitation the plane strain is used as it is.
                    If Presol_EpsG = 0 And Presol_Curvatura = 0 Then

                    Else
                        ' el valor del plano de deformación es el del hormigón
                        Dim EpsPresolicitado As Double
                        ' Same presolicitation formula as for bars, evaluated at the slice level
                        ' Y_m.
                        EpsPresolicitado = Presol_EpsG + Presol_Curvatura * (PLD_m.X_G - Y_m) '1/m

                        EpsiCalculo = EpsiCalculo - EpsPresolicitado
                    End If
                Else
                    EpsiCalculo = 0
                End If

                Indice = Indice + 1
                Dim iRebanada As Integer
                ' Example: contour 3 with NP = 100 and Indice = 5 writes entry 2·100 + 5 = 205.
                iRebanada = (NumContorno - 1) * NP + Indice

                ' The arrays grow with ReDim Preserve when a block would overflow, which keeps
                ' earlier contours' entries.
                If DC_cm.GetUpperBound(0) < iRebanada Then
                    ReDim Preserve DC_cm(iRebanada), FC_T(iRebanada), SEP_cm(iRebanada)
                End If

                If Presolicitado Then LineaExtendida = ""

                DC_cm(iRebanada) = DCRebanada_cm
                If Ancho_cm <> 0 Then  ' Ignoramos las rebanadas de ancho nulo
                    Dim RespRompeRebanda As Boolean = False

                    FC_T(iRebanada) = CalculaFuerzaRebanada(SoloHormigonCalculo, MaterialCalculo, Canto_cm, CantoRebanadear_cm, DCRebanada_cm, EpsiCalculo,
                                                                                     Ancho_cm, UnaRebanada,
                                                                                     UsarResistenciasCaracteristicas, RespRompeRebanda, Presolicitado, LineaExtendida)
                    If RespRompeRebanda Then RespRompe = True
                Else
                    FC_T(iRebanada) = 0
                End If

                AxilAcumulado += FC_T(iRebanada)

                ' z lever in cm relative to the section's UG_m, used for M_z by the caller.
                SEP_cm(iRebanada) = (SEP_rebanada_relativa_a_la_rebanada - _Seccion.UG_m) * 100

                If Presolicitado Then
                    If LineaExtendida <> "" Then
                        ' y lever for the log only, measured from the centroid height ysg_m.
                        Dim dyr As Double = ysg_m - DCRebanada_cm
                        LineaExtendida = AjustaLongitud("(" & NumContorno & ")" & Contorno.Nombre, 12) & " " & LineaExtendida
                        LineaExtendida = LineaExtendida & " " & STR_PonEspacios(Format(dyr, "0.0000"), 12, True)
                        LineaExtendida = LineaExtendida & " " & STR_PonEspacios(Format(dyr * FC_T(iRebanada) / 100, "0.0000"), 12, True)
                        LineaExtendida = LineaExtendida & " " & STR_PonEspacios(Format(SEP_cm(iRebanada), "0.0000"), 12, True)
                        LineaExtendida = LineaExtendida & " " & STR_PonEspacios(Format(SEP_cm(iRebanada) * FC_T(iRebanada) / 100, "0.0000"), 12, True)
                        FLog.NuevaLinea(LineaExtendida)
                    End If
                End If

            Next


            ' Overwrites the value the caller passed as AxilContornos(c).
            AxilContorno = AxilAcumulado

            CalculaRebanadas = True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="CeroSiRompe">Si es verdadero, el cálculo supone que el material no admite tracciones negativas
    '''                           Si es falso, el material se calcula con desplazamientos negativos y la tensión salle negativa</param>
    ''' <param name="MaterialCalculo">Material de tipo acero, hormigón o hormigón armado</param>
    ''' <param name="SeccionCantoH">El canto total de la sección</param>
    ''' <param name="X_ZonaComprimida">La profundidad de la fibra neutra</param>
    ''' <param name="X_Fibra_cm">La profundidad de la fibra en el punto central de la rebanada</param>
    ''' <param name="Deformacion"></param>
    ''' <param name="Ancho_cm">El ancho de la zona interceptada</param>
    ''' <param name="Espesor_cm"></param>
    ''' <param name="UsarResistenciasCaracteristicas"></param>
    ''' <param name="RespRompe">Respuesta opcional. Admite verdadero si se traspasa el límite de rotura</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CalculaFuerzaRebanada(ByVal CeroSiRompe As Boolean, ByVal Material As CMaterial, ByVal SeccionCantoH As Double, ByVal X_ZonaComprimida As Double,
                                           X_Fibra_cm As Double, ByVal Deformacion As Double, ByVal Ancho_cm As Double, ByVal Espesor_cm As Double,
                                           Optional UsarResistenciasCaracteristicas As Boolean = Nothing, Optional ByRef RespRompe As Boolean = Nothing,
                                           Optional ByVal calcLog As Boolean = Nothing, Optional ByRef respLog As String = "") As Double
        ' Returns one slice's force in tonnes: the stress from the material law, divided by
        ' 98.0665 to turn N/mm² into T/cm², times width and thickness in cm. Example: 20 N/mm²
        ' gives 0.2039 T/cm², and over 30 × 0.2 cm that is about 1.224 T. A missing material or a
        ' zero width or thickness gives 0. The ACI concrete call receives neither CeroSiRompe, the
        ' situation nor the characteristic flag.
        Try
            ' Inicializamos la respuesta
            RespRompe = False
            ' Verificamos que los datos sean incorrectos
            If Material Is Nothing Or Ancho_cm = 0 Or Espesor_cm = 0 Then
                CalculaFuerzaRebanada = 0
                Exit Function
            End If

            Dim Tension_kNm2 As Double
            Dim sRompe As Boolean = False
            Select Case Material.Tipo
                Case TipoMaterial.Hormigon, TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado
                    Select Case Material.Norma
                        Case Normativas.ACI
                            Tension_kNm2 = Material.HormigonAci.TensionEnFibra_Nmm2(SeccionCantoH, X_ZonaComprimida, X_Fibra_cm, Deformacion, sRompe)
                            Tension_kNm2 = Tension_kNm2 / 98.0665 ' T/cm2
                        Case Else
                            Tension_kNm2 = Material.Hormigon.TensionEnFibra_Nmm2(CeroSiRompe, SeccionCantoH, X_ZonaComprimida, X_Fibra_cm, Deformacion, _Situacion,
                                                                                 UsarResistenciasCaracteristicas, sRompe)
                            Tension_kNm2 = Tension_kNm2 / 98.0665 ' T/cm2
                    End Select

                Case TipoMaterial.Acero
                    Tension_kNm2 = CType(Material.AE, BelreMex.EHE08.Acero).Tension_Nmm2(_Situacion, CeroSiRompe, Deformacion, sRompe,
                                                                     UsarResistenciasCaracteristicas) / 98.0665 ' T/cm2
                Case Else
                    ' Any type other than concrete, reinforced or prestressed concrete or steel
                    ' reaches this message. It leaves the stress at 0, so the slice adds no force.
                    MsgBox("Material no definido" & vbCrLf & Material.Tipo)
            End Select
            If sRompe Then RespRompe = True

            ' When calcLog is set, respLog receives material, level, width, thickness, strain in
            ' per mille, stress and force. The caller prepends the contour and appends the levers.
            If calcLog Then respLog = AjustaLongitud(Material.Nombre, 12) & " " &
                                    STR_PonEspacios(Format(X_Fibra_cm, "0.0000"), 12, True) & " " &
                                    STR_PonEspacios(Format(Ancho_cm, "0.00"), 12, True) & " " &
                                    STR_PonEspacios(Format(Espesor_cm, "0.0000"), 12, True) & " " &
                                    STR_PonEspacios(Format(Deformacion * 1000, "0.0000"), 12, True) & " " &
                                    STR_PonEspacios(Format(Tension_kNm2, "0.0000"), 12, True) & " " &
                                    STR_PonEspacios(Format(Tension_kNm2 * Ancho_cm * Espesor_cm, "0.0000"), 12, True)

            CalculaFuerzaRebanada = Tension_kNm2 * Ancho_cm * Espesor_cm

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

#End Region

#Region " Cálculo de valores de momento "

    ''' <summary>
    ''' Turns the diagram type and absolute-value options into a start angle, a step and a number of
    ''' angles through DimeAngulos, then delegates to the other overload. The angle outputs reach
    ''' the caller by reference, and RespAnguloFinGrados ends as the last angle actually computed.
    ''' For the non-skew types the start is the TetaGrados argument. Returns Nothing after showing
    ''' an exception.
    ''' </summary>
    Public Shared Function CalcularDiagrama(ByVal Situacion As TiposSituacion,
                                            ByVal EnkN As Boolean,
                                            ByVal Seccion As ClSeccion, ByVal Subseccion As Integer, ByVal TipoDeDiagrama As TipoDiagrama,
                                            ByVal EliminarHormigonTraccionado As Boolean,
                                            Optional ByVal MyAbs As Boolean = True,
                                            Optional ByVal MzAbs As Boolean = True,
                                            Optional ByVal NumDivisionesVerticalesCuadrante As Integer = 10,
                                            Optional ByVal DivisionesSeccion As Integer = 100,
                                            Optional ByVal TetaGrados As Double = 0,
                                            Optional ByRef MaxMin As Maximos = Nothing,
                                            Optional ByRef RespAnguloIniGrados As Double = Nothing,
                                            Optional ByRef RespIncrAnguloGrados As Double = Nothing,
                                            Optional ByRef RespAnguloFinGrados As Double = Nothing,
                                            Optional ByRef EU As ELU = Nothing,
                                            Optional ByVal DefPRetensado As Double = 0,
                                            Optional UsarResistenciasCaracteristicas As Boolean = False,
                                            Optional DefLimiteTraccionHormigon As Double = 0,
                                            Optional ByVal Presol_Subseccion As Integer = 0,
                                            Optional ByVal Presol_Curvatura As Double = 0,
                                            Optional ByVal Presol_EpsG As Double = 0
                                            ) As AccionesNormales(,)
        Try

            Dim Npasadas As Integer = 0
            DimeAngulos(TipoDeDiagrama, TetaGrados, NumDivisionesVerticalesCuadrante, MyAbs, MzAbs, RespAnguloIniGrados, RespIncrAnguloGrados, Npasadas, RespAnguloFinGrados)

            CalcularDiagrama = CalcularDiagrama(Situacion, EnkN, Seccion, Subseccion, DivisionesSeccion,
                                                TipoDeDiagrama, Npasadas, RespAnguloIniGrados, RespIncrAnguloGrados,
                                                EliminarHormigonTraccionado, RespAnguloFinGrados, MaxMin, EU, DefPRetensado, UsarResistenciasCaracteristicas, DefLimiteTraccionHormigon,
                                                Presol_Subseccion, Presol_Curvatura, Presol_EpsG)


        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Steps the curvature from 0 in increments of 0.00025. At each step CalculaM_kN finds the
    ''' neutral-axis depth that balances Nd, and the point stores curvature×1000 in N and the
    ''' balancing moment in M_y. The limit is CurvMaxima_d divided by Vg, or by the section depth
    ''' when Vg is 0. Example: CurvMaxima_d = 0.01 and Vg = 0.4 give 0.025, reached after 100
    ''' increments. The angle is fixed at 0, so the section is not rotated.
    ''' </summary>
    Public Shared Function CalcularDiagramaMomentosCurvatura(ByVal Situacion As TiposSituacion,
                                                             ByVal EnkN As Boolean,
                                                             ByVal Seccion As ClSeccion, ByVal Subseccion As Integer,
                                                             ByVal EliminarHormigonTraccionado As Boolean,
                                                             ByVal DivisionesSeccion As Integer,
                                                             ByVal Nd As Double, ByVal CurvMaxima_d As Double,
                                                             Optional ByRef MaxMin As Maximos = Nothing,
                                                             Optional UsarResistenciasCaracteristicas As Boolean = False,
                                                             Optional ByVal DefPretensado As Double = 0,
                                                             Optional ByVal Presol_Subseccion As Integer = 0,
                                                             Optional ByVal Presol_Curvatura As Double = 0,
                                                             Optional ByVal Presol_EpsG As Double = 0,
                                                             Optional ByVal ContinuarCalculandoTrasRotura As Boolean = False
                                                             ) As AccionesNormales(,)
        Try
            Dim AngulosGrados As Double
            Dim CurvCalculo_d As Double, CurvIncremento_m As Double


            AngulosGrados = 0 : CurvCalculo_d = 0 : CurvIncremento_m = 0.00025
            If Seccion Is Nothing Then Exit Function
            Dim TetaRad As Double

            TetaRad = AngulosGrados * Math.PI / 180

            Dim ss As ClSeccion = DimeSeccionCalculo(Seccion, AngulosGrados)

            ' Calculamos las coordenadas del plano neutro
            Dim Vg, yInf, ySup As Double
            Dim VgVSup As Double
            Dim N_kN As Double
            Dim F_kN As Double
            ' Properties are recalculated only for a positive subsection, and at angle 0 ss is the
            ' caller's own section.
            If Subseccion > 0 Then ss.CalcularPropiedades(, , Subseccion)
            ss.CalculaDistanciasArmaduras_m(Subseccion, Vg, , yInf, ySup)

            Dim VgSeccion As Double = ss.VG_m
            VgVSup = Vg * 100
            ' Start depth for the first search. CalculaM_kN writes the depth it converged to back
            ' into this variable, so each step starts from the previous answer and the stored
            ' plane uses it.
            Dim XFN_cm = Vg * 2 / 3

            Dim Curv As Double = 0

            If Vg <> 0 Then
                Curv = CurvMaxima_d / Vg
            Else
                Curv = CurvMaxima_d / Seccion.CantoMax_m(Subseccion)
            End If

            ' When EnkN is False, Nd is converted to kN for the solver and the moments are divided
            ' back by gl_g through F_kN.
            If EnkN Then
                N_kN = Nd
                F_kN = 1
            Else
                N_kN = Nd * gl_g
                F_kN = gl_g
            End If

            ' Seeds the envelope so the first stored point sets every bound.
            With MaxMin
                .N_Max = -999999999
                .N_Min = 999999999
                .My_Max = -999999999
                .My_Min = 999999999
                .Mz_Max = -999999999
                .Mz_Min = 999999999
                .M_Max = -999999999
                .M_Min = 999999999
            End With

            '-------------------------------------------------------------------------------------------
            ' Crear la matriz de N de cálculo
            '-------------------------------------------------------------------------------------------
            Dim Diagrama(0, 5) As AccionesNormales
            Dim ELU As New ELU
            ELU.AsignaDatos(ss, Subseccion, DivisionesSeccion, Situacion)

            ' Calculamos el Nu por cada incremento de curvatura
            Dim ind As Integer = 0

            Do

                ' The array was created with columns 0..5, so it grows only from the seventh point
                ' on, one column at a time.
                If ind > 5 Then
                    ReDim Preserve Diagrama(0, ind)
                End If

                Dim M_kNm As Double = 0
                Dim RespRompe As Boolean = False
                ' A failed balance still stores the point with whatever moment M_kNm holds, but
                ' leaves it out of the envelope.
                If ELU.CalculaM_kN(N_kN, CurvCalculo_d, 0, EliminarHormigonTraccionado, M_kNm, XFN_cm, , , 0, ,
                                   UsarResistenciasCaracteristicas, DefPretensado, Presol_Subseccion, Presol_Curvatura, Presol_EpsG,
                                   RespRompe) Then
                    With Diagrama(0, ind)
                        .N = CurvCalculo_d * 1000
                        .M_y = M_kNm / F_kN
                        .M_z = 0
                        .Pld_m = New ClPlanoDeformacion(VgSeccion, ySup, yInf, VgSeccion - XFN_cm, CurvCalculo_d, 0, AngulosGrados)
                    End With

                    ComprobarMinimos(Diagrama(0, ind), MaxMin)
                Else
                    With Diagrama(0, ind)
                        .N = CurvCalculo_d * 1000
                        .M_y = M_kNm / F_kN
                        .M_z = 0
                        .Pld_m = New ClPlanoDeformacion(VgSeccion, ySup, yInf, VgSeccion - XFN_cm, CurvCalculo_d, 0, AngulosGrados)
                    End With

                End If

                ' Two stops drop the current point by shrinking to ind - 1: a reported break
                ' (unless ContinuarCalculandoTrasRotura is set) and a zero moment at positive
                ' curvature. Otherwise the loop ends once the next curvature exceeds the limit,
                ' keeping the points computed so far.
                If RespRompe And Not ContinuarCalculandoTrasRotura Then
                    ReDim Preserve Diagrama(0, ind - 1)
                    Exit Do ' El bucle
                ElseIf CurvCalculo_d > 0 And M_kNm = 0 Then
                    ReDim Preserve Diagrama(0, ind - 1)
                    Exit Do ' El bucle
                Else
                    CurvCalculo_d = CurvCalculo_d + CurvIncremento_m
                End If


                ind = ind + 1
                If CurvCalculo_d > Curv Then
                    Exit Do
                End If

            Loop

            CalcularDiagramaMomentosCurvatura = Diagrama

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function


    ''' <summary>
    ''' Computes one diagram point for neutral-axis depth XX_cm. The first call of a row receives
    ''' PLD_m = Nothing and builds the ultimate plane from the section at that depth and angle; the
    ''' plane is returned by reference. Later calls only move it to the new depth with the ultimate
    ''' curvature and the value CurvaturaUltima_m writes into Ctd_m. CalculaNuMu then integrates the
    ''' plane and turns the moments by TetaR, and the point widens MaxMin, which the caller must
    ''' have seeded.
    ''' </summary>
    Private Shared Function CalcularPunto(ByVal EU As ELU,
                                          ByVal XX_cm As Double,
                                          ByVal TetaR As Double,
                                          ByRef PLD_m As ClPlanoDeformacion,
                                          ByVal EnkN As Boolean,
                                          ByVal Subseccion As Integer,
                                          ByVal EliminarHormigonTraccionado As Boolean,
                                          Optional ByRef MaxMin As Maximos = Nothing,
                                          Optional ByVal DefPretensado As Double = 0,
                                          Optional UsarResistenciasCaracteristicas As Boolean = Nothing,
                                          Optional DefLimiteTraccionHormigon As Double = Nothing,
                                          Optional ByVal Presol_Subseccion As Integer = 0,
                                          Optional ByVal Presol_Curvatura As Double = 0,
                                          Optional ByVal Presol_EpsG As Double = 0) As AccionesNormales
        Dim tetagrados As Double
        Dim Ctd_m As Double
        If PLD_m Is Nothing Then
            tetagrados = (TetaR / Math.PI) * 180
            PLD_m = EU.Seccion.PlanoDeformacionUltimo(Subseccion, XX_cm / 100, tetagrados, DefPretensado, DefLimiteTraccionHormigon,
                                                      Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
        Else
            Dim Curv_1_m As Double = EU.Seccion.CurvaturaUltima_m(DefPretensado, Subseccion, XX_cm / 100, Ctd_m, DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG) ' Ver altura respecto del centro
            PLD_m.CambiarCurvatura_XFN(XX_cm / 100, Curv_1_m, Ctd_m)
        End If

        CalcularPunto = New AccionesNormales
        ' Break reporting and per-contour forces are not requested for diagram points.
        EU.CalculaNuMu(EnkN, PLD_m, TetaR, CalcularPunto, EliminarHormigonTraccionado,
                                   , , , DefPretensado, Presol_Subseccion, Presol_Curvatura, Presol_EpsG, UsarResistenciasCaracteristicas)
        ComprobarMinimos(CalcularPunto, MaxMin)
    End Function


    ''' <summary>
    ''' For each of NumDivisionesVerticales angles, starting at AngIni and stepping by
    ''' IncrementoTeta, a rotated copy of the section is integrated into one row. Each row has 46
    ''' neutral-axis depths: -9999999 cm, -1000..0 cm, 31 steps over the section depth, 1.25 and 1.5
    ''' times that depth, and 9999999 cm. A new ELU is made per angle, and the first is returned in
    ''' EU1. RespMaxTeta ends as the last angle used. With no section, Nothing is returned after
    ''' MaxMin is seeded.
    ''' </summary>
    Public Shared Function CalcularDiagrama(ByVal Situacion As TiposSituacion,
                                            ByVal EnkN As Boolean,
                                            ByVal Seccion As ClSeccion, ByVal Subseccion As Integer,
                                            ByVal DivisionesSeccion As Integer, ByVal TipoDeDiagrama As TipoDiagrama,
                                            ByVal NumDivisionesVerticales As Integer,
                                            ByVal AngIni As Double, ByVal IncrementoTeta As Double,
                                            ByVal EliminarHormigonTraccionado As Boolean,
                                            Optional ByRef RespMaxTeta As Double = 0,
                                            Optional ByRef MaxMin As Maximos = Nothing,
                                            Optional ByRef EU1 As ELU = Nothing,
                                            Optional ByVal DefPretensado As Double = 0,
                                            Optional UsarResistenciasCaracteristicas As Boolean = Nothing,
                                            Optional DefLimiteTraccionHormigon As Double = Nothing,
                                            Optional ByVal Presol_Subseccion As Integer = 0,
                                            Optional ByVal Presol_Curvatura As Double = 0,
                                            Optional ByVal Presol_EpsG As Double = 0
                                            ) As AccionesNormales(,)
        Try
            With MaxMin
                .N_Max = -999999999
                .N_Min = 999999999
                .My_Max = -999999999
                .My_Min = 999999999
                .Mz_Max = -999999999
                .Mz_Min = 999999999
                .M_Max = -999999999
                .M_Min = 999999999
            End With

            If Seccion Is Nothing Then Exit Function
            Dim TetaRad As Double
            Dim TetaGrados As Double


            '-------------------------------------------------------------------------------------------
            ' Crear la matriz de N de cálculo
            '-------------------------------------------------------------------------------------------
            Dim Diagrama(NumDivisionesVerticales - 1, 45) As AccionesNormales

            ' Example: AngIni = 0, IncrementoTeta = 11.25 and 9 angles give rows at 0, 11.25, ...,
            ' 90 degrees.
            For Tv As Integer = 0 To NumDivisionesVerticales - 1

                ' Convertimos a radianes
                If Tv = 0 Then TetaGrados = AngIni Else TetaGrados = TetaGrados + IncrementoTeta
                TetaRad = TetaGrados * Math.PI / 180
                RespMaxTeta = TetaGrados

                ' Calculamos las coordenadas del plano neutro
                Dim ss As ClSeccion = DimeSeccionCalculo(Seccion, TetaGrados)
                Dim Vg, yInf, ySup As Double
                ' For a positive subsection the rotated copy's properties are recalculated for it.
                If Subseccion > 0 Then ss.CalcularPropiedades(, , Subseccion)

                ss.CalculaDistanciasArmaduras_m(Subseccion, Vg, , yInf, ySup)
                ' Each angle gets its own ELU bound to the rotated copy.
                Dim ELU As New ELU
                ELU.AsignaDatos(ss, Subseccion, DivisionesSeccion, Situacion)

                Dim VgVSup As Double = Vg * 100


                ' Se calculan los puntos a la profundidad de la directriz de momento cero

                ' Calcular el punto de momento necesario
                Dim PLD_m As ClPlanoDeformacion = Nothing
                Dim iPto As Integer = 0
                Dim DistFNInicial As Double = -9999999
                ' This first call builds PLD_m, which every later call of the row reuses and
                ' moves; CantoTotalCm is read from it afterwards.
                Diagrama(Tv, iPto) = CalcularPunto(ELU, DistFNInicial, TetaRad, PLD_m, EnkN,
                                                           Subseccion, EliminarHormigonTraccionado, MaxMin, DefPretensado, UsarResistenciasCaracteristicas,
                                                           DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
                Dim CantoTotalCm As Double = PLD_m.CantoH * 100
                iPto = iPto + 1
                If Tv = 0 Then
                    EU1 = ELU
                End If

                ' Depths -1000, -900, ..., 0 cm give eleven points in columns 1 to 11; the loop
                ' stops when the depth reaches 100.
                DistFNInicial = -1000
                Do
                    Diagrama(Tv, iPto) = CalcularPunto(ELU, DistFNInicial, TetaRad, PLD_m, EnkN,
                                                               Subseccion, EliminarHormigonTraccionado, MaxMin, DefPretensado, UsarResistenciasCaracteristicas,
                                                               DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
                    iPto = iPto + 1
                    DistFNInicial = DistFNInicial + 100
                Loop Until DistFNInicial > 0

                DistFNInicial = 0
                Dim IncrDist_cm As Double
                ' Thirty-one equal steps fill columns 12 to 42, ending at the full depth. Example:
                ' a 62 cm depth gives 2 cm steps from 2 to 62 cm.
                IncrDist_cm = CantoTotalCm / 31
                For i As Integer = 1 To 31
                    DistFNInicial = DistFNInicial + IncrDist_cm
                    Diagrama(Tv, iPto) = CalcularPunto(ELU, DistFNInicial, TetaRad, PLD_m, EnkN,
                                                               Subseccion, EliminarHormigonTraccionado, MaxMin, DefPretensado, UsarResistenciasCaracteristicas,
                                                               DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
                    iPto = iPto + 1
                Next

                ' Columns 43, 44 and 45 take 1.25 and 1.5 times the depth and then 9999999 cm,
                ' filling the 46 columns declared as 0..45.
                DistFNInicial = CantoTotalCm * 1.25
                Diagrama(Tv, iPto) = CalcularPunto(ELU, DistFNInicial, TetaRad, PLD_m, EnkN,
                                                           Subseccion, EliminarHormigonTraccionado, MaxMin, DefPretensado, UsarResistenciasCaracteristicas,
                                                           DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
                iPto = iPto + 1
                DistFNInicial = CantoTotalCm * 1.5
                Diagrama(Tv, iPto) = CalcularPunto(ELU, DistFNInicial, TetaRad, PLD_m, EnkN,
                                                           Subseccion, EliminarHormigonTraccionado, MaxMin, DefPretensado, UsarResistenciasCaracteristicas,
                                                           DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
                iPto = iPto + 1
                DistFNInicial = 9999999
                Diagrama(Tv, iPto) = CalcularPunto(ELU, DistFNInicial, TetaRad, PLD_m, EnkN,
                                                           Subseccion, EliminarHormigonTraccionado, MaxMin, DefPretensado, UsarResistenciasCaracteristicas,
                                                           DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
            Next

            CalcularDiagrama = Diagrama

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Dispatches to the kN or tonne version by EnKn, and the optional outputs pass through by
    ''' reference.
    ''' </summary>
    Public Function CalculaMu_(ByVal EnKn As Boolean, ByVal Nu As Double, ByVal TetaGrados As Double, ByVal EliminarHormigonTraccionado As Boolean,
                               ByRef R_Mu As Double,
                               Optional ByRef R_XFN_cm As Double = 0,
                               Optional ByRef R_Dominio As Integer = 0,
                               Optional ByRef R_Iteraciones As Integer = 0,
                               Optional ByRef R_Mu_y As Double = 0,
                               Optional ByVal DefPretensado As Double = 0,
                               Optional ByVal DefLimiteTraccionHormigon As Double = 0,
                               Optional ByVal Presol_Subseccion As Integer = 0,
                               Optional ByVal Presol_Curvatura As Double = 0,
                               Optional ByVal Presol_EpsG As Double = 0) As Boolean
        Try
            If EnKn Then
                CalculaMu_ = CalculaMu__kN(Nu, TetaGrados, EliminarHormigonTraccionado, R_Mu, R_XFN_cm, R_Dominio, R_Iteraciones, R_Mu_y,
                                           DefPretensado, DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
            Else
                CalculaMu_ = CalculaMu__T(Nu, TetaGrados, EliminarHormigonTraccionado, R_Mu, R_XFN_cm, R_Dominio, R_Iteraciones, R_Mu_y,
                                          DefPretensado, DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Converts Nu to kN with gl_g, solves in kN and converts the moments back. R_Mu_y is bound to
    ''' the kN solver's R_Mu_z_mKN argument, so it returns that output divided by gl_g. On failure
    ''' R_Mu_mT is left untouched and False is returned.
    ''' </summary>
    Public Function CalculaMu__T(ByVal Nu_T As Double, ByVal TetaGrados As Double, ByVal EliminarHormigonTraccionado As Boolean,
                                 ByRef R_Mu_mT As Double,
                                 Optional ByRef R_XFN_cm As Double = 0,
                                 Optional ByRef R_Dominio As Integer = 0,
                                 Optional ByRef R_Iteraciones As Integer = 0,
                                 Optional ByRef R_Mu_y As Double = 0,
                                 Optional ByVal DefPretensado As Double = 0,
                                 Optional ByVal DefLimiteTraccionHormigon As Double = 0,
                                 Optional ByVal Presol_Subseccion As Integer = 0,
                                 Optional ByVal Presol_Curvatura As Double = 0,
                                 Optional ByVal Presol_EpsG As Double = 0) As Boolean
        Try
            Dim R_Mu_kNm As Double
            Dim Nu_KN As Double
            R_Mu_kNm = 0 : Nu_KN = Nu_T * gl_g


            If CalculaMu__kN(Nu_KN, TetaGrados, EliminarHormigonTraccionado, R_Mu_kNm, R_XFN_cm, R_Dominio, R_Iteraciones, R_Mu_y,
                             DefPretensado, DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG) Then
                R_Mu_mT = R_Mu_kNm / gl_g
                R_Mu_y = R_Mu_y / gl_g
                CalculaMu__T = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' For a fixed curvature, searches the neutral-axis depth DcmMin (in cm) whose integrated axial
    ''' force equals N_kN within 0.0001 kN, and returns that state's moments. The search starts at
    ''' half the section depth with a step of the full depth. When N is too large the depth moves
    ''' down by the step, otherwise up, and the step then halves. Returns False after 1000
    ''' iterations or when the step falls below 1e-10.
    ''' </summary>
    Public Function CalculaM_kN(ByVal N_kN As Double, ByVal Curvatura As Double, ByRef TetaGrados As Double, ByVal EliminarHormigonTraccionado As Boolean,
                                ByRef R_M_y_mKN As Double,
                                Optional ByRef R_XFN_m As Double = 0,
                                Optional ByRef R_Dominio As Integer = 0,
                                Optional ByRef R_Iteraciones As Integer = 0,
                                Optional ByRef R_M_z_mKN As Double = Nothing,
                                Optional ByRef R_EpsG As Double = Nothing,
                                Optional ByVal UsarResistenciasCaracteristicas As Boolean = Nothing,
                                Optional ByVal DefPretensado As Double = Nothing,
                                Optional ByVal Presol_Subseccion As Integer = Nothing,
                                Optional ByVal Presol_Curvatura As Double = Nothing,
                                Optional ByVal Presol_EpsG As Double = Nothing,
                                Optional ByRef RespRompe As Boolean = Nothing) As Boolean
        Try
            RespRompe = False

            Dim My_mkn As Double
            Dim Mz_mkn As Double
            Dim Esfuerzos As New AccionesNormales
            Dim Dominio As Integer

            Dim XFN_m As Double
            Dim plano As ClPlanoDeformacion
            XFN_m = R_XFN_m
            ' XFN_m=0 salvar Canto total  
            If XFN_m = Nothing Then XFN_m = _Seccion.CantoMax_m(_SubSeccion) / 4
            R_Iteraciones = 0
            R_EpsG = 0
            Dim DcmMin As Double
            Dim DcmMax As Double
            Dim IncrDC As Double
            plano = _Seccion.PlanoDeformacion(_SubSeccion, XFN_m, TetaGrados, R_EpsG, Curvatura)
            DcmMin = plano.CantoH * 100 / 2
            DcmMax = plano.CantoH * 100
            IncrDC = 0.001

            Do
                R_Iteraciones = R_Iteraciones + 1
                If R_Iteraciones >= 1000 Then Exit Function
                Dim Denominador_m As Double = (DcmMin / 100)
                R_XFN_m = Denominador_m
                ' The same plane object is moved on every iteration, which is why CalculaNuMu_kN
                ' stores a clone in its result.
                plano.CambiarCurvatura_XFN(Denominador_m, Curvatura, R_EpsG)

                CalculaNuMu_kN(plano, Esfuerzos, EliminarHormigonTraccionado,
                               Dominio, ,
                               ,
                               DefPretensado, Presol_Subseccion, Presol_Curvatura, Presol_EpsG, UsarResistenciasCaracteristicas, RespRompe)

                If Math.Abs(Esfuerzos.N - N_kN) < 0.0001 Then
                    Mz_mkn = Esfuerzos.M_z
                    My_mkn = Esfuerzos.M_y
                    Exit Do
                ElseIf Math.Abs(Curvatura) < 0.0000001 Then

                    ' With practically zero curvature the depth does not change N, so the centroid
                    ' strain R_EpsG moves by 0.001 per iteration instead, with no halving. A zero
                    ' N when the target is not above it ends the search with False.
                    If N_kN > Esfuerzos.N Then
                        R_EpsG = R_EpsG - IncrDC
                    Else
                        If Esfuerzos.N = 0 Then
                            Exit Function
                        Else
                            R_EpsG = R_EpsG + IncrDC
                        End If
                    End If
                Else
                    ' Example: a 60 cm depth starts at DcmMin 30 with step 60. If N is too large,
                    ' DcmMin becomes -30 and the step 30; if N is then too small, DcmMin becomes 0
                    ' and the step 15.
                    If Esfuerzos.N > N_kN Then
                        DcmMin = DcmMin - DcmMax
                    Else
                        DcmMin = DcmMin + DcmMax
                    End If

                    DcmMax = DcmMax / 2
                End If

                If DcmMax < 0.0000000001 Then Exit Function

            Loop

            ' Reached only on convergence; R_XFN_m already holds the converged depth and the
            ' domain is the one from the last integration.
            R_M_z_mKN = Mz_mkn
            R_M_y_mKN = My_mkn
            R_Dominio = Dominio

            CalculaM_kN = True

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Searches the ultimate strain plane, at the given angle, whose axial force equals Nu_kN
    ''' within 0.0001 kN, and returns its moments. For each trial depth, CurvaturaUltima_m supplies
    ''' the curvature and writes the centroid strain EpsG, so every trial is an ultimate state. The
    ''' depth starts at half the section depth with a full-depth step, as in CalculaM_kN. Returns
    ''' False after 1000 iterations or when the step drops below 1e-10.
    ''' </summary>
    Public Function CalculaMu__kN(ByVal Nu_kN As Double, ByVal TetaGrados As Double, ByVal EliminarHormigonTraccionado As Boolean,
                               ByRef R_Mu_y_mKN As Double,
                               Optional ByRef R_XFN_cm As Double = 0,
                               Optional ByRef R_Dominio As Integer = 0,
                               Optional ByRef R_Iteraciones As Integer = 0,
                               Optional ByRef R_Mu_z_mKN As Double = 0,
                               Optional ByVal DefPretensado As Double = 0,
                               Optional ByVal DefLimiteTraccionHormigon As Double = 0,
                               Optional ByVal Presol_Subseccion As Integer = 0,
                               Optional ByVal Presol_Curvatura As Double = 0,
                               Optional ByVal Presol_EpsG As Double = 0) As Boolean

        Try


            Dim Mz_mkn As Double
            Dim My_mkn As Double
            Dim Esfuerzos As New AccionesNormales
            Dim Dominio As Integer

            R_Iteraciones = 0

            ' XFN_m=0 salvar Canto total  
            Dim plano As ClPlanoDeformacion
            ' Empezamos empezar con una fibra neutra a un cuarto de la  
            ' profundidad total, para que no de alguna solución del 
            ' primer dominio
            plano = _Seccion.PlanoDeformacionUltimo(_SubSeccion, _Seccion.CantoMax_m(_SubSeccion) / 4, TetaGrados, DefPretensado, DefLimiteTraccionHormigon,
                                                    Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
            Dim DcmMin As Double
            Dim DcmMax As Double

            DcmMin = plano.CantoH * 100 / 2
            DcmMax = plano.CantoH * 100

            Do
                R_Iteraciones = R_Iteraciones + 1
                If R_Iteraciones >= 1000 Then Exit Function
                Dim XFN_m As Double

                XFN_m = (DcmMin / 100)
                ' R_XFN_cm reports the last trial depth even when the search fails.
                R_XFN_cm = XFN_m * 100
                Dim EpsG As Double
                EpsG = 0

                Dim Curv As Double
                Curv = _Seccion.CurvaturaUltima_m(DefPretensado, _SubSeccion, XFN_m, EpsG, DefLimiteTraccionHormigon, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)

                plano.CambiarCurvatura_XFN(XFN_m, Curv, EpsG)

                CalculaNuMu_kN(plano, Esfuerzos,
                               EliminarHormigonTraccionado, Dominio, , , DefPretensado, Presol_Subseccion, Presol_Curvatura, Presol_EpsG)

                If Math.Abs(Esfuerzos.N - Nu_kN) < 0.0001 Then
                    Mz_mkn = Esfuerzos.M_z
                    My_mkn = Esfuerzos.M_y
                    Exit Do
                Else
                    Dim MismoSigno As Boolean = True

                    ' The step always halves after a move down. After a move up it halves only
                    ' when DcmMin or DcmMax is not positive, so while both are positive upward
                    ' moves keep the full step. Example: a 60 cm depth with DcmMin 30 and step 60;
                    ' N too small gives DcmMin 90 with the step still 60.
                    If Esfuerzos.N > Nu_kN Then
                        DcmMin = DcmMin - DcmMax
                    Else
                        If DcmMin > 0 And DcmMax > 0 Or (DcmMin < 0 And DcmMax < 0) Then MismoSigno = False
                        DcmMin = DcmMin + DcmMax
                    End If
                    If MismoSigno Then DcmMax = DcmMax / 2
                End If

                If DcmMax < 0.0000000001 Then Exit Function
            Loop

            R_Mu_z_mKN = Mz_mkn
            R_Mu_y_mKN = My_mkn
            R_Dominio = Dominio

            CalculaMu__kN = True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Turns the diagram type and options into a start angle, a step and a number of angles. Skew
    ''' example with NumDivisionesCuadrante = 10: both absolute gives 9 angles from 0 to 90 in steps
    ''' of 90/8 = 11.25; only Muy absolute gives 19 angles from -90 to 90; only Muz absolute gives
    ''' 19 from 0 to 180; neither gives 39 from -180 to 180. The non-skew types add a second pass
    ''' 180° later when the moment is signed, and they leave MaxTetaGrados unwritten.
    ''' </summary>
    Private Shared Function DimeAngulos(ByVal TipoDeDiagrama As TipoDiagrama, ByVal DatoAnguloGrados As Double,
                                        ByVal NumDivisionesCuadrante As Integer, ByVal MuyAbs As Boolean, ByVal MuzAbs As Boolean,
                                        ByRef AngIni As Double, ByRef Incremento As Double, ByRef NPasadas As Integer, ByRef MaxTetaGrados As Double) As Boolean
        Try
            Dim Angulo As Double
            Angulo = 0 ' Puede estar sin asignar


            Select Case TipoDeDiagrama
                Case TipoDiagrama.NoEsviadoMuy
                    AngIni = DatoAnguloGrados

                    If MuyAbs Then
                        NPasadas = 1
                        Angulo = 0
                    Else
                        NPasadas = 2
                        Incremento = 180
                        Angulo = 180
                    End If

                Case TipoDiagrama.NoEsviadoMuz
                    AngIni = DatoAnguloGrados

                    If MuzAbs Then
                        NPasadas = 1
                        Angulo = 0
                    Else
                        NPasadas = 2
                        Incremento = 180
                        Angulo = 180
                    End If

                Case TipoDiagrama.Esviado3D, TipoDiagrama.EsviadoPlano, TipoDiagrama.CorteHorizontal
                    ' Calculamos el numero de pasos
                    If MuyAbs Then
                        If MuzAbs Then
                            NPasadas = NumDivisionesCuadrante - 1 ' Solo una pasada en el primer cuadrante
                            Angulo = 90
                            AngIni = 0
                        Else
                            NPasadas = NumDivisionesCuadrante * 2 - 1
                            Angulo = 180
                            AngIni = -90
                        End If
                    Else

                        If MuzAbs Then
                            NPasadas = NumDivisionesCuadrante * 2 - 1
                            Angulo = 180
                            AngIni = 0
                        Else
                            NPasadas = NumDivisionesCuadrante * 4 - 1  ' Hasta cerrar el diagrama
                            Angulo = 360
                            AngIni = -180
                        End If
                    End If

                    Incremento = Angulo / (NPasadas - 1)
                    MaxTetaGrados = AngIni + Angulo
                Case Else
                    ' Any other type, including MomentoCurvatura, shows a message and returns
                    ' False with the outputs as the caller left them.
                    MsgBox("Tipo incorrecto")
                    DimeAngulos = False

                    Exit Function

            End Select
            DimeAngulos = True
        Catch ex As Exception
            MostrarError(ex)
            DimeAngulos = False
        End Try
    End Function

    ''' <summary>
    ''' Reduces a stored diagram to a cut. For EsviadoPlano the result is one row: each point of row
    ''' 0 is replaced by the moment DimeMuCorte interpolates at that point's N in direction
    ''' RoGrados. For CorteHorizontal the result is one column holding, per angle row, the point at
    ''' axial force Ncorte from DimeSeccionHorizontalCorte. Other types return the input array
    ''' itself.
    ''' </summary>
    Public Shared Function CalcularCorteDiagrama(ByVal DiagramaIni(,) As AccionesNormales, ByVal TipoDeDiagrama As TipoDiagrama, ByVal RoGrados As Double, ByVal Ncorte As Double) As AccionesNormales(,)
        Try
            If DiagramaIni Is Nothing Then Return Nothing

            Dim nFilas As Integer = DiagramaIni.GetUpperBound(0)
            Dim nPuntos As Integer = DiagramaIni.GetUpperBound(1)

            If nFilas < 0 Or nPuntos < 0 Then Return Nothing

            Select Case TipoDeDiagrama
                Case TipoDiagrama.EsviadoPlano
                    nFilas = 0
                    Dim DiagramaCorte(nFilas, nPuntos) As AccionesNormales
                    Dim Teta As Double = RoGrados * Math.PI / 180
                    For xCorte As Integer = 0 To nFilas
                        For yPuntos As Integer = 0 To nPuntos
                            Select Case TipoDeDiagrama
                                Case ELU.TipoDiagrama.EsviadoPlano
                                    Dim Nu As Double = DiagramaIni(xCorte, yPuntos).N
                                    DiagramaCorte(xCorte, yPuntos) = DimeMuCorte(Nu, Teta, DiagramaIni, False, Nothing)
                                Case Else
                                    DiagramaCorte(xCorte, yPuntos) = DiagramaIni(xCorte, yPuntos)
                            End Select
                        Next
                    Next
                    Return DiagramaCorte

                Case ELU.TipoDiagrama.CorteHorizontal

                    Dim SeccionH() As AccionesNormales = DimeSeccionHorizontalCorte(Ncorte, DiagramaIni, False)

                    ' Solo empezar en el primer punto del diagrama
                    Dim DiagramaCorte(nFilas, 0) As AccionesNormales
                    For Xcorte As Integer = 0 To nFilas
                        ' When no row reaches Ncorte the column stays filled with default records.
                        If SeccionH IsNot Nothing Then DiagramaCorte(Xcorte, 0) = SeccionH(Xcorte)
                    Next
                    Return DiagramaCorte

                Case Else
                    Return DiagramaIni
            End Select

        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Fills the moment magnitude and its direction, matching a two-argument arctangent: the Atan
    ''' result is shifted by ±π when M_y is negative. Example: M_y = -1 and M_z = 1 give -π/4 + π =
    ''' 3π/4; M_y = -1 and M_z = -1 give π/4 - π = -3π/4. With M_y = 0 the angle is ±π/2 by the sign
    ''' of M_z, and +π/2 when both are zero.
    ''' </summary>
    Private Shared Function CalculaRo(ByRef EsfuerzosUltimos As AccionesNormales) As Boolean
        Try
            ' Momentos resultantes
            EsfuerzosUltimos.M = Math.Sqrt(EsfuerzosUltimos.M_y ^ 2 + EsfuerzosUltimos.M_z ^ 2)
            ' Angulo de la resultante

            If EsfuerzosUltimos.M_y = 0 Then
                If EsfuerzosUltimos.M_z < 0 Then
                    EsfuerzosUltimos.Ro = -Math.PI / 2
                Else
                    EsfuerzosUltimos.Ro = Math.PI / 2
                End If
            Else
                EsfuerzosUltimos.Ro = Math.Atan(EsfuerzosUltimos.M_z / EsfuerzosUltimos.M_y)

                If EsfuerzosUltimos.M_y < 0 And EsfuerzosUltimos.M_z >= 0 Then
                    EsfuerzosUltimos.Ro += Math.PI
                ElseIf EsfuerzosUltimos.M_y < 0 And EsfuerzosUltimos.M_z < 0 Then
                    EsfuerzosUltimos.Ro -= Math.PI
                End If

            End If
            CalculaRo = True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

#End Region

#Region " Cálculo de momento hasta coeficiente de seguridad "

    ' ELU hasta rotura

    ''' <summary>
    ''' Calcula el momento y el axil para un determinado angulo Teta en el plano de la sección
    ''' </summary>
    ''' <param name="En_kN">En caso de No, trabajará de acuerdo a las unidades de medida de la sección</param>
    ''' <param name="PLD_m">Entrada y salida del plano de deformación calculado</param>
    ''' <param name="TetaRad">Ángulo de inclinación del momento resultante Ro</param>
    ''' <param name="EsfuerzosUltimos">Resultado del cálculo</param>
    ''' <param name="EliminarHormigonTraccionado">No hace caso a la resistencia a tracción del hormigón</param>
    ''' <param name="R_Dominio">Dominio de rotura</param>
    ''' <param name="DefMaxAcero">Deformación máxima de las armaduras</param>
    ''' <param name="AxilContornos">AxilContornos</param>
    ''' <param name="DefPretensado">Deformacion del acero pretensado eps1. Si es positiva, tracción</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CalculaNuMu(ByVal En_kN As Boolean, ByRef PLD_m As ClPlanoDeformacion, ByVal TetaRad As Double, ByRef EsfuerzosUltimos As AccionesNormales, ByVal EliminarHormigonTraccionado As Boolean,
                            Optional ByRef R_Dominio As Integer = Nothing,
                            Optional ByRef DefMaxAcero As Double = Nothing,
                            Optional ByRef AxilContornos As Double() = Nothing,
                            Optional ByVal DefPretensado As Double = Nothing,
                            Optional ByVal Presol_Subseccion As Integer = Nothing,
                            Optional ByVal Presol_Curvatura As Double = Nothing,
                            Optional ByVal Presol_EpsG As Double = Nothing,
                            Optional UsarResistenciasCaracteristicas As Boolean = Nothing,
                            Optional ByVal FLog As FListaMensajes = Nothing) As Boolean
        ' Integrates in kN or tonnes and, for a non-zero TetaRad, turns the moment vector by that
        ' angle, the opposite of the -TetaGrados that DimeSeccionCalculo passes to Girar. M and Ro
        ' are then recomputed. Example: TetaRad = π/2, M_y = 10 and M_z = 0 give M_y = 0 and M_z =
        ' 10. Neither call is asked for break reporting.
        Try
            Dim AxilCalculado As Boolean

            If En_kN Then
                AxilCalculado = CalculaNuMu_kN(PLD_m, EsfuerzosUltimos, EliminarHormigonTraccionado, R_Dominio, DefMaxAcero, AxilContornos, DefPretensado,
                                               Presol_Subseccion, Presol_Curvatura, Presol_EpsG, UsarResistenciasCaracteristicas, Nothing, FLog)
            Else
                AxilCalculado = CalculaNuMu_T(PLD_m, EsfuerzosUltimos, EliminarHormigonTraccionado, R_Dominio, DefMaxAcero, AxilContornos, DefPretensado,
                                               Presol_Subseccion, Presol_Curvatura, Presol_EpsG, UsarResistenciasCaracteristicas, Nothing, FLog)
            End If

            ' Si hay que girar el ángulo, aplicamos regla de la cadena
            If TetaRad <> 0 Then

                Dim My As Double = EsfuerzosUltimos.M_y
                Dim Mz As Double = EsfuerzosUltimos.M_z
                Dim CosT As Double = Math.Cos(TetaRad)
                Dim SenT As Double = Math.Sin(TetaRad)

                EsfuerzosUltimos.M_y = My * CosT - Mz * SenT
                EsfuerzosUltimos.M_z = My * SenT + Mz * CosT
                CalculaRo(EsfuerzosUltimos)
            End If

            CalculaNuMu = AxilCalculado

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

#End Region

    ' Corte de diagramas

#Region " Cálculo del corte de las diagramas "


    ''' <summary>
    ''' Calcula la distancia entre dos ángulos, que puede ser negativa
    ''' </summary>
    ''' <param name="Teta1_Rad"></param>
    ''' <param name="Teta2_Rad"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function DistanciaEntreDosAngulos_Rad(ByVal Teta1_Rad As Double, ByVal Teta2_Rad As Double) As Double
        ' El máximo es +-2pi

        Do While Teta1_Rad > 2 * Math.PI : Teta1_Rad = Teta1_Rad - 2 * Math.PI : Loop
        ' Together with the loop above, this brings each angle into [-2π, 2π]. Negative angles are
        ' then shifted into [0, 2π], so the difference lies between -2π and 2π. Example: Teta1 =
        ' -π/2 becomes 3π/2 and Teta2 = π/2 stays, giving -π; DimeMuCorte uses the absolute value.
        Do While Teta1_Rad < -2 * Math.PI : Teta1_Rad = Teta1_Rad + 2 * Math.PI : Loop

        Do While Teta2_Rad > 2 * Math.PI : Teta2_Rad = Teta2_Rad - 2 * Math.PI : Loop
        Do While Teta2_Rad < -2 * Math.PI : Teta2_Rad = Teta2_Rad + 2 * Math.PI : Loop

        ' Calculamos las sumas
        If Teta2_Rad < 0 Then Teta2_Rad += 2 * Math.PI
        If Teta1_Rad < 0 Then Teta1_Rad += 2 * Math.PI


        Return (Teta2_Rad - Teta1_Rad)

    End Function


    ''' <summary>
    ''' Finds the ultimate moment at axial force Nu in direction RoRad. DimeSeccionHorizontalCorte
    ''' gives one point per angle row at that Nu. The row whose Ro is closest to RoRad is found, a
    ''' neighbour bracketing RoRad is chosen, and M_y and M_z are interpolated linearly in angle.
    ''' The horizontal section is also returned through SeccionH. Returns Nothing when row 0 does
    ''' not reach Nu or on an exception.
    ''' </summary>
    Public Shared Function DimeMuCorte(ByVal Nu As Double, ByVal RoRad As Double, ByVal ValoresUltimos(,) As AccionesNormales, ByVal UsarReduccionPhi As Boolean,
                                           Optional ByRef SeccionH As AccionesNormales() = Nothing) As AccionesNormales

        Try
            SeccionH = DimeSeccionHorizontalCorte(Nu, ValoresUltimos, UsarReduccionPhi) ' 28-8-2016

            If SeccionH Is Nothing Then
                Return Nothing
            End If
            ' Ya está dimensionado la sección horizontal. Vamos a extraer el momento para el angulo

            Dim RespuestaEsfuerzos As New AccionesNormales
            Dim ndiv As Integer = ValoresUltimos.GetUpperBound(0)

            ' Vamos a mirar entre qué números se encuentra
            Dim TetaR_seccionHMax As Double = SeccionH(ndiv).Ro
            ' RoRad is folded according to the Ro of the last row. This first test holds whenever
            ' |Ro| is below π/2 + 0.001: RoRad is made positive, folded past π/2 as π - RoRad, and
            ' given the sign of that Ro. Example: RoRad = -2.5 becomes 2.5, then π - 2.5 ≈ 0.64.
            ' Otherwise, when |Ro| is below π + 0.001, only the absolute value and the sign are
            ' applied.
            If Math.Abs(TetaR_seccionHMax) - Math.PI / 2 < 0.001 Then
                If RoRad < 0 Then RoRad = -RoRad
                If RoRad > Math.PI / 2 Then RoRad = Math.PI - RoRad
                If TetaR_seccionHMax < 0 Then RoRad = -RoRad
            ElseIf Math.Abs(TetaR_seccionHMax) - Math.PI < 0.001 Then
                If RoRad < 0 Then RoRad = -RoRad
                If TetaR_seccionHMax < 0 Then RoRad = -RoRad
            End If

            ' Obtenemos la matriz de puntos de la sección Horizontal
            ' - comprobar todas las distancias
            ' - Coger las dos más pequeñas

            Dim IndiceInicio As Integer
            Dim DistanciaMinimos As Double

            ' Linear search for the row angularly nearest to RoRad; on a tie the earlier row is
            ' kept.
            For i As Integer = 0 To ndiv
                Dim Ro2 As Double = SeccionH(i).Ro
                Dim Dis As Double = Math.Abs(DistanciaEntreDosAngulos_Rad(Ro2, RoRad))
                If i = 0 Then
                    IndiceInicio = 0
                    DistanciaMinimos = Dis
                Else
                    If Dis < DistanciaMinimos Then
                        DistanciaMinimos = Dis
                        IndiceInicio = i
                    End If
                End If
            Next

            ' Mirar el índice superior e inferior
            Dim IndiceTeta2 As Integer
            Dim IndiceTeta1 As Integer
            IndiceTeta1 = IndiceInicio
            IndiceTeta2 = IndiceInicio


            Dim IndiceTetaSuperior As Integer
            Dim IndiceTetaInferior As Integer
            ' The upper neighbour wraps to the first row past the end, and the lower one is
            ' clamped at 0. When RoRad lies in neither bracket, both indices stay on the nearest
            ' row and the interpolation factor is 0.
            IndiceTetaSuperior = IndiceInicio + 1
            If IndiceTetaSuperior > SeccionH.GetUpperBound(0) Then IndiceTetaSuperior = 0
            IndiceTetaInferior = IndiceInicio - 1
            If IndiceTetaInferior < 0 Then IndiceTetaInferior = 0

            If RoRad >= SeccionH(IndiceInicio).Ro And RoRad <= SeccionH(IndiceTetaSuperior).Ro Then
                IndiceTeta1 = IndiceInicio
                IndiceTeta2 = IndiceTetaSuperior
            ElseIf RoRad <= SeccionH(IndiceInicio).Ro And RoRad >= SeccionH(IndiceTetaInferior).Ro Then
                IndiceTeta1 = IndiceTetaInferior
                IndiceTeta2 = IndiceInicio
            End If

            Dim M1 As Double
            Dim M2 As Double
            Dim Teta1 As Double
            Dim Teta2 As Double

            M1 = SeccionH(IndiceTeta1).M
            M2 = SeccionH(IndiceTeta2).M

            Teta1 = SeccionH(IndiceTeta1).Ro
            Teta2 = SeccionH(IndiceTeta2).Ro
            Dim PorcentajeMoylar As Double
            ' Example: rows at 0.2 and 0.4 rad with RoRad = 0.25 give a factor of 0.25, so M_y =
            ' M_y1 + 0.25·(M_y2 - M_y1).
            If Teta2 - Teta1 = 0 Then PorcentajeMoylar = 0 Else PorcentajeMoylar = (RoRad - Teta1) / (Teta2 - Teta1)

            Dim M_mkN As Double = M1 + (M2 - M1) * PorcentajeMoylar

            ' Extraer los datos
            With RespuestaEsfuerzos
                .N = Nu
                .Ro = RoRad
                .M_y = SeccionH(IndiceTeta1).M_y + (SeccionH(IndiceTeta2).M_y - SeccionH(IndiceTeta1).M_y) * PorcentajeMoylar
                .M_z = SeccionH(IndiceTeta1).M_z + (SeccionH(IndiceTeta2).M_z - SeccionH(IndiceTeta1).M_z) * PorcentajeMoylar
                .M = Math.Sqrt(.M_y ^ 2 + .M_z ^ 2)

                .PhiAci = SeccionH(IndiceTeta1).PhiAci
                ' CalculaRo recomputes M and Ro from the interpolated components, so the returned
                ' Ro is the direction of the interpolated moment, not RoRad itself. PhiAci comes
                ' from the lower bracket row.
                CalculaRo(RespuestaEsfuerzos)
            End With

            Return RespuestaEsfuerzos

        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' For each angle row, walks the points in column order and takes the first one that reaches
    ''' Nu. A pair with N(j) ≤ Nu ≤ N(j+1) is interpolated and stamped with N = Nu; a first point
    ''' already above Nu is taken as it is; a row that never reaches Nu yields its last N with zero
    ''' moment. With UsarReduccionPhi, every N and moment is first multiplied by its point's PhiAci.
    ''' Returns Nothing when row 0's last point is below Nu.
    ''' </summary>
    Public Shared Function DimeSeccionHorizontalCorte(ByVal Nu As Double, ByVal ValoresUltimos(,) As AccionesNormales, ByVal UsarReduccionPhi As Boolean) As AccionesNormales()
        Try
            Dim ndiv As Integer = ValoresUltimos.GetUpperBound(0)
            Dim ndiv2 As Integer = ValoresUltimos.GetUpperBound(1)
            If ndiv < 0 Or ndiv2 < 0 Then Return Nothing
            ' Buscando la primera Nu de cada radio
            Dim SeccionH(ndiv) As AccionesNormales
            ' Row 0's last column is taken as the largest axial force the diagram reaches;
            ' CalcularDiagrama puts its most extreme depth there.
            Dim ultimoNu As Double = ValoresUltimos(0, ndiv2).N    ' coge el de cada ángulo que más tiene
            If UsarReduccionPhi Then ultimoNu = ultimoNu * ValoresUltimos(0, ndiv2).PhiAci

            If ultimoNu < Nu Then
                Return Nothing
            End If

            ' Buscar el punto donde la Nu es mayor que la del axil
            For i As Integer = 0 To ndiv
                For j As Integer = 0 To ndiv2
                    Dim CuNu As Double = ValoresUltimos(i, j).N
                    Dim CuMu As Double = ValoresUltimos(i, j).M
                    Dim CuMuy As Double = ValoresUltimos(i, j).M_y
                    Dim CuMuz As Double = ValoresUltimos(i, j).M_z
                    If UsarReduccionPhi Then
                        CuNu = CuNu * ValoresUltimos(i, j).PhiAci
                        CuMu = CuMu * ValoresUltimos(i, j).PhiAci
                        CuMuy = CuMuy * ValoresUltimos(i, j).PhiAci
                        CuMuz = CuMuz * ValoresUltimos(i, j).PhiAci
                    End If
                    If CuNu <= Nu Then
                        If j < ndiv2 Then
                            Dim SiguienteNu As Double = ValoresUltimos(i, j + 1).N
                            If UsarReduccionPhi Then SiguienteNu = SiguienteNu * ValoresUltimos(i, j + 1).PhiAci
                            If SiguienteNu >= Nu Then
                                ' Interpolar y asignarle el esfuerzo integro de momento y ángulo
                                SeccionH(i).N = Nu
                                Dim CuMu2 As Double = ValoresUltimos(i, j + 1).M
                                Dim CuMuy2 As Double = ValoresUltimos(i, j + 1).M_y
                                Dim CuMuz2 As Double = ValoresUltimos(i, j + 1).M_z
                                If UsarReduccionPhi Then
                                    CuMu2 = CuMu2 * ValoresUltimos(i, j + 1).PhiAci
                                    CuMuy2 = CuMuy2 * ValoresUltimos(i, j + 1).PhiAci
                                    CuMuz2 = CuMuz2 * ValoresUltimos(i, j + 1).PhiAci
                                End If

                                Dim Daz As Double = 0
                                Dim PorcentajeY As Double = 0
                                ' Example: N(j) = 400, N(j+1) = 600 and Nu = 500 give PorcentajeY
                                ' = 0.5, so each moment is the midpoint of the pair; equal N
                                ' values give a factor of 0.
                                If SiguienteNu - CuNu = 0 Then PorcentajeY = 0 Else PorcentajeY = (Nu - CuNu) / (SiguienteNu - CuNu)

                                Daz = CuMu + (CuMu2 - CuMu) * PorcentajeY
                                SeccionH(i).M_y = CuMuy + (CuMuy2 - CuMuy) * PorcentajeY
                                SeccionH(i).M_z = CuMuz + (CuMuz2 - CuMuz) * PorcentajeY
                                SeccionH(i).M = Daz
                                CalculaRo(SeccionH(i))
                                Exit For
                            End If
                        Else
                            ' Reached only at the last column with N still at or below Nu: the
                            ' moments are zero and PhiAci is 1.
                            SeccionH(i).N = CuNu
                            SeccionH(i).M_y = 0
                            SeccionH(i).M_z = 0
                            SeccionH(i).M = 0
                            SeccionH(i).Ro = 0
                            SeccionH(i).PhiAci = 1

                            Exit For
                        End If
                    Else
                        SeccionH(i).N = CuNu
                        SeccionH(i).M_y = CuMuy
                        SeccionH(i).M_z = CuMuz
                        SeccionH(i).M = CuMu
                        ' When the reduction has already been applied, PhiAci is set to 1 so that
                        ' no later step applies it a second time.
                        If UsarReduccionPhi Then SeccionH(i).PhiAci = 1 Else SeccionH(i).PhiAci = ValoresUltimos(i, j).PhiAci
                        CalculaRo(SeccionH(i))
                        Exit For
                    End If
                Next j
            Next i

            Return SeccionH
        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Solo mira dos valores en su angulo.
    ''' </summary>
    ''' <param name="Myd"></param>
    ''' <param name="Mzd"></param>
    ''' <param name="MdyValorAbsoluto"></param>
    ''' <param name="MdzValorAbsoluto"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function AnguloTetaRad(ByVal Myd As Double, ByVal Mzd As Double, ByVal MdyValorAbsoluto As Boolean, ByVal MdzValorAbsoluto As Boolean) As Double
        ' After the optional absolute values, a negative Myd shifts the Atan result by +π in every
        ' case, unlike CalculaRo, so the results lie between -π/2 and 3π/2. Example: Myd = -3 and
        ' Mzd = -3 give π/4 + π = 5π/4. When both are zero, the result is 0.
        If MdzValorAbsoluto Then Mzd = Math.Abs(Mzd)
        If MdyValorAbsoluto Then Myd = Math.Abs(Myd)


        AnguloTetaRad = Nothing
        'Angulo
        If Myd = 0 And Mzd = 0 Then
            ' No hay ángulo
        ElseIf Myd = 0 Then
            If Mzd > 0 Then AnguloTetaRad = Math.PI / 2 Else AnguloTetaRad = -Math.PI / 2
        ElseIf Mzd = 0 Then
            ' Horizontal
            If Myd > 0 Then AnguloTetaRad = 0 Else AnguloTetaRad = Math.PI
        Else
            ' Los dos distintos de 0
            AnguloTetaRad = Math.Atan(Mzd / Myd)
            If Myd < 0 Then AnguloTetaRad = AnguloTetaRad + Math.PI
        End If

    End Function
    ''' <summary>
    ''' Ratio of capacity to demand: the ultimate moment at Nd in the design moment's direction,
    ''' divided by the design moment's modulus, capped by the axial ratio Nu/Nd. Nu is the diagram's
    ''' largest axial force, limited by NuMax when positive and reduced by PhiAci when asked.
    ''' Example: Myd = 30 and Mzd = 40 give a modulus of 50; Mu = 75 gives 1.5, Nu = 2000 with Nd =
    ''' 1000 gives 2, so 1.5 is returned.
    ''' </summary>
    Public Shared Function DimeCoeficienteSeguridad(ByVal Nd As Double, ByVal Myd As Double, ByVal Mzd As Double,
                                                    ByVal ValoresUltimos(,) As AccionesNormales, ByVal UsarReduccionPhi As Boolean,
                                                    ByVal TipoDeDiagrama As TipoDiagrama, ByVal NuMax As Double,
                                                    Optional ByVal MdyValorAbsoluto As Boolean = False, Optional ByVal MdzValorAbsoluto As Boolean = False,
                                                    Optional ByRef RespMu As Double = 0) As Double
        Try
            Dim AngTeta As Double = AnguloTetaRad(Myd, Mzd, MdyValorAbsoluto, MdzValorAbsoluto)
            Dim ModuloMomento As Double = Math.Sqrt(Myd ^ 2 + Mzd ^ 2)
            Dim NumDivs As Integer = ValoresUltimos.GetUpperBound(1) + 1

            Dim Nu As Double = ValoresUltimos(0, NumDivs - 1).N ' Máximo N de equilibrio
            If NuMax > 0 Then Nu = Math.Min(NuMax, Nu)

            If UsarReduccionPhi Then Nu = Nu * ValoresUltimos(0, NumDivs - 1).PhiAci

            ' Return Nothing from a Double function yields 0, so a section that cannot carry Nd
            ' gets a factor of 0; the exception path also returns 0.
            If Nu < Nd Then Return Nothing ' No equilibra el axil en compresión

            If ModuloMomento = 0 Then
                ' Pure axial case, where 999 is returned when both the moment and Nd are zero.
                If Nd = 0 Then Return 999
                Return Nu / Nd
            End If


            ' DimeMuCorte receives the angle from AnguloTetaRad, and its M is the interpolated
            ' magnitude.
            RespMu = DimeMuCorte(Nd, AngTeta, ValoresUltimos, UsarReduccionPhi).M ' 28-8-2016

            Dim P1 As Double = Math.Abs(RespMu / ModuloMomento)
            Dim P2 As Double = 999999
            ' Without axial force the axial ratio stays at 999999, so only the moment ratio
            ' decides.
            If Nd <> 0 Then P2 = Math.Abs(Nu / Nd)
            Return Math.Min(P1, P2)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


#End Region

#Region " Tipos públicos "

    ''' <summary>
    ''' Selects how DimeAngulos sweeps the angles and how CalcularCorteDiagrama cuts the result.
    ''' </summary>
    Public Enum TipoDiagrama

        ''' <summary>
        ''' Los momentos máximos de flexión fijados en segunda divisón, se acompañan de esfuerzos normales coetáneos y de cálculo no necesariamente de compresión, como ocurre en el método habitual de cálculo, lo que supone una simplificación del cálculo y un tratamiento de todos los esfuerzos de forma homogénea
        ''' </summary>
        ''' <remarks></remarks>
        NoEsviadoMuy

        ''' <summary>
        ''' idem pero con fijación de Mz
        ''' </summary>
        ''' <remarks></remarks>
        NoEsviadoMuz

        ''' <summary>
        ''' Mediante Nud y de Myd y Mzd (valores máximos de flexión) se dibuja un diagrama de
        ''' interacción espacial, Muy=f(Nu,Muz) en tres dimensiones que representa el estado
        ''' último de agotamiento de la sección. En dicho diagrama se puede contrastar, para una
        ''' situación de esfuerzos (Nud ,Myd, Mzd), si la sección es o no suficiente. Puede decirse
        ''' que la sección es suficiente si el punto de la superficie Muy=f(Nu,Muz), correspondiente
        ''' a la terna (Nud, Myd, Mzd) es interior al diagrama, tanto más segura será la sección
        ''' cuanto más interior sea este punto. Puede asimismo utilizarse el diagrama para el dimensionamiento de secciones de hormigón armado, conocidos Nud, Myd y Mzd, la
        ''' selección de la sección geométrica y la cuantía de armadura que satisfagan el diagrama,
        ''' resolverán el problema del dimensionamiento a flexo-compresión de la sección y hallarán
        ''' por el método elástico en la segunda comprobación de tensiones ya realizada
        ''' </summary>
        ''' <remarks></remarks>
        Esviado3D

        ''' <summary>
        ''' Dada la complicación del trabajo con diagramas de interacción espacial, esta complicación suele sustituirse por alguno o varios de los diagramas planos de interacción, cada
        ''' uno de los cuales corresponde a un plano perpendicular al plan XY, es decir a un "corte"
        ''' de las superficies en seguno o varios planos que contienen el eje z
        ''' </summary>
        ''' <remarks></remarks>
        EsviadoPlano

        ''' <summary>
        ''' estudio de una presolicitación dada por un axil constante
        ''' </summary>
        ''' <remarks></remarks>
        CorteHorizontal

        ''' <summary>
        ''' DimeAngulos has no case for this value, so it reaches the 'Tipo incorrecto' branch;
        ''' CalcularCorteDiagrama returns the input unchanged for it.
        ''' </summary>
        MomentoCurvatura

        ' Otros nombres de los mismos diagramas
        Esviado = Esviado3D
        ''' <summary>
        ''' Alias members share the numeric value of their targets, so every Select Case treats
        ''' EsviadoNConstante as CorteHorizontal and EsviadoMConstante as EsviadoPlano.
        ''' </summary>
        EsviadoNConstante = CorteHorizontal
        EsviadoMConstante = EsviadoPlano
    End Enum

#End Region

End Class
