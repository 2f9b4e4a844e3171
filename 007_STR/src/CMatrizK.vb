' Builds the stiffness of a two-node frame element with six degrees of freedom per end, rotates it
' to global axes one term at a time, and recovers local end forces from global displacements.
' CalculaS fills the table S with the ten distinct local terms of each of three 6x6 blocks (end A,
' end B, A–B coupling), calling KLocal, which picks a hinged, shear-deformable or
' compression-softened formula. CalculaT fills the 3x3 rotation MT from the sine/cosine
' properties. KGlobal combines S and MT into one global term on request, and CalcFuerzas maps
' global displacements through MT and multiplies them by S. Section, material, Rotula and
' AxilPDelta must be set before CalculaS, and both CalculaT and CalculaS must run before KGlobal
' or CalcFuerzas, which read the shared MT, S and Posi arrays.
Imports MITEVEX

Public Class CMatrizK
    ''' <summary>
    ''' Index 0 is never set and stays 0. MT(1..3), MT(4..6) and MT(7..9) are the three rows of the
    ''' rotation, each giving one local axis in global components; CalculaT fills them.
    ''' </summary>
    Private MT(9) As Double ' Matriz de transformación
    ''' <summary>
    ''' S(k, m) holds local term k of block m: m = 1 is DOF 1–6 of end A, m = 2 is DOF 7–12 of end
    ''' B, m = 3 couples A rows with B columns. For k, 1 is DOF 1–1, 2 is 2–2, 3 is 2–6, 4 is 6–2, 5
    ''' is 3–3, 6 is 3–5, 7 is 5–3, 8 is 4–4, 9 is 5–5 and 10 is 6–6, with DOFs shifted by 6 where
    ''' the block needs it. Row and column 0 are unused.
    ''' </summary>
    Private S(10, 3) As Double
    ''' <summary>
    ''' Only read and written through the default Orden indexer; no other member here uses it.
    ''' </summary>
    Private _Orden(6) As Integer
    Private Posi(6) As Integer
    Private OrdenLocal(6) As Boolean

    ''' <summary>
    ''' Set only by CalculaS and read only by KLocal_SinRotulas.
    ''' </summary>
    Private _UsarDeformacionPorCortante As Boolean
    ''' <summary>
    ''' Threshold on the compression parameter FiP below which the P-delta branch falls back to the
    ''' plain stiffness. KLocal_SinRotulas_PDelta raises any value under 0.001 to 0.001 in place.
    ''' </summary>
    Public Property PDelta_UComprMinima As Double
    ''' <summary>
    ''' Zero selects the plain stiffness. A negative value is compression and softens bending. A
    ''' positive value also ends in the plain stiffness.
    ''' </summary>
    Public Property AxilPDelta As Double
    ''' <summary>
    ''' Multiplied by A to give the shear area. Shear deformation is applied only when that product
    ''' and G are both positive and CalculaS received True.
    ''' </summary>
    Public Property K_ar As Double
    ''' <summary>
    ''' Used only in the shear deformation factors. Torsion terms derive their own shear modulus
    ''' from E and Mu.
    ''' </summary>
    Public Property G As Double ' Modulo elastico transversal
    ''' <summary>
    ''' Indices 0–6 are valid. Any other index throws from the array access, and no Try guards it.
    ''' </summary>
    Default Public Property Orden(ByVal Indice As Integer) As Integer
        Get
            Return _Orden(Indice)
        End Get
        Set(value As Integer)
            _Orden(Indice) = value
        End Set
    End Property
    Public Property GDL As Integer
    ''' <summary>
    ''' 1 drops the end-A rotations 5 and 6 from bending, 2 drops the end-B rotations 11 and 12, and
    ''' 3 drops bending altogether. Any other value gives a continuous element.
    ''' </summary>
    Public Property Rotula As Integer
    ''' <summary>
    ''' Every term divides by L. With Double arithmetic, L = 0 yields Infinity or NaN rather than an
    ''' exception, so the Catch blocks never see it.
    ''' </summary>
    Public Property L As Double
    ''' <summary>
    ''' SAlfa, CAlfa, S1, C1, S2 and C2 are read only by CalculaT. Each sine/cosine pair must
    ''' satisfy s² + c² = 1 for MT to be a true rotation.
    ''' </summary>
    Public Property SAlfa As Double
    Public Property CAlfa As Double
    Public Property S2 As Double
    Public Property S1 As Double
    Public Property C2 As Double
    Public Property C1 As Double
    Public Property E As Double
    ''' <summary>
    ''' Torsion terms use E / (2(1 + Mu)) as the shear modulus.
    ''' </summary>
    Public Property Mu As Double
    Public Property Jx As Double
    Public Property Iz As Double
    Public Property Iy As Double
    Public Property A As Double

    ''' <summary>
    ''' Returns term (I, J) of the 12x12 local matrix, with DOF 1–6 at end A and 7–12 at end B.
    ''' Rotula is tested first, so hinged elements never get the P-delta treatment; AxilPDelta
    ''' matters only when Rotula is not 1, 2 or 3.
    ''' </summary>
    Private Function KLocal(ByVal I As Integer, ByVal J As Integer, Optional ByVal PDeltaMaxUy As Double = 0, Optional ByVal PDeltaMaxUz As Double = 0, Optional ByRef PDeltaCancelar As Boolean = False) As Double
        Try
            ' Subtracting 6 maps an end-B DOF to the flag of its end-A partner; for example I = 9
            ' reads OrdenLocal(3). Exit Function leaves the result at its default of 0.
            If I > 6 Then
                If OrdenLocal(I - 6) = False Then Exit Function
            Else
                If OrdenLocal(I) = False Then Exit Function
            End If
            If J > 6 Then
                If OrdenLocal(J - 6) = False Then Exit Function
            Else
                If OrdenLocal(J) = False Then Exit Function
            End If
            If Me.Rotula = 1 Or Me.Rotula = 2 Then
                KLocal = KLocal_1Rotula(I, J)
            ElseIf Me.Rotula = 3 Then
                KLocal = KLocal_2Rotulas(I, J)
            Else
                If Me.AxilPDelta = 0 Then
                    KLocal = KLocal_SinRotulas(I, J)
                Else
                    KLocal = KLocal_SinRotulas_PDelta(I, J, PDeltaMaxUy, PDeltaMaxUz, PDeltaCancelar)
                End If
            End If
        Catch ex As Exception
            ' After the error is reported, the function returns whatever had already been
            ' assigned, which is 0 if nothing was.
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' With both ends hinged, only the axial (1, 7) and torsion (4, 10) terms survive. Every
    ''' bending row is an empty Case, so those terms come back 0. Mirror entries such as (7, 1) are
    ''' not listed and also return 0.
    ''' </summary>
    Private Function KLocal_2Rotulas(ByVal I As Integer, ByVal J As Integer) As Double
        Try
            Select Case I
                Case 1
                    Select Case J
                        Case 1
                            KLocal_2Rotulas = Me.E * Me.A / Me.L
                        Case 7
                            KLocal_2Rotulas = -Me.E * Me.A / Me.L
                    End Select
                Case 2
                Case 3
                Case 4
                    Select Case J
                        Case 4
                            ' E / 2 / (1 + Mu) is the shear modulus from E and Poisson's ratio, so
                            ' this term is that modulus times Jx / L. The G property plays no part
                            ' here.
                            KLocal_2Rotulas = Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                        Case 10
                            KLocal_2Rotulas = -Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                    End Select
                Case 5
                Case 6
                Case 7
                    Select Case J
                        Case 7
                            KLocal_2Rotulas = Me.E * Me.A / Me.L
                    End Select
                Case 8
                Case 9
                Case 10
                    Select Case J
                        Case 10
                            KLocal_2Rotulas = Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                    End Select
                Case 11
                Case 12
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' One hinged end gives propped-beam bending: the translation terms are 3EI/L^3 and the
    ''' rotational terms of the hinged end are multiplied by 0. The values a1 and a2 are each 0 or 1
    ''' and choose which end keeps its rotations.
    ''' </summary>
    Private Function KLocal_1Rotula(ByVal I As Integer, ByVal J As Integer) As Double
        Try
            Dim a1, a2 As Integer
            Dim L2 As Double
            Dim K_Acc_Uy, K_Acc_Uz As Double
            ' Rotula = 1 gives a1 = 0 and a2 = 1; Rotula = 2 gives a1 = 1 and a2 = 0. L2 = a1^3 +
            ' a2^3 is therefore 1 in both cases, so K_Acc = 3EI/L.
            a1 = Me.Rotula - 1
            a2 = 1 - a1
            L2 = a1 ^ 3 + a2 ^ 3
            K_Acc_Uy = 3 * Me.E * Me.Iy / (Me.L * L2)
            K_Acc_Uz = 3 * Me.E * Me.Iz / (Me.L * L2)
            Select Case I
                Case 1
                    Select Case J
                        Case 1
                            KLocal_1Rotula = Me.E * Me.A / Me.L
                        Case 7
                            KLocal_1Rotula = -Me.E * Me.A / Me.L
                    End Select
                Case 2
                    Select Case J
                        Case 2
                            ' Example for Rotula = 1: (2, 2) = 3EIz/L^3, (2, 12) = 3EIz/L^2, (12,
                            ' 12) = 3EIz/L and (6, 6) = 0, so the end-A rotation about this axis
                            ' carries no moment.
                            KLocal_1Rotula = K_Acc_Uz / Me.L ^ 2
                        Case 6
                            KLocal_1Rotula = K_Acc_Uz / Me.L * a1
                        Case 8
                            KLocal_1Rotula = -K_Acc_Uz / Me.L ^ 2
                        Case 12
                            KLocal_1Rotula = K_Acc_Uz / Me.L * a2
                    End Select
                ' Rows 3, 5, 9 and 11 use Iy. Their translation-rotation couplings carry the
                ' opposite signs to rows 2, 6, 8 and 12, which use Iz, as in KLocal_SinRotulas.
                Case 3
                    Select Case J
                        Case 3
                            KLocal_1Rotula = K_Acc_Uy / Me.L ^ 2
                        Case 5
                            KLocal_1Rotula = -K_Acc_Uy / Me.L * a1
                        Case 9
                            KLocal_1Rotula = -K_Acc_Uy / Me.L ^ 2
                        Case 11
                            KLocal_1Rotula = -K_Acc_Uy / Me.L * a2
                    End Select
                Case 4
                    Select Case J
                        Case 4
                            KLocal_1Rotula = Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                        Case 10
                            KLocal_1Rotula = -Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                    End Select
                Case 5
                    Select Case J
                        Case 3
                            KLocal_1Rotula = -K_Acc_Uy / Me.L * a1
                        Case 5
                            KLocal_1Rotula = K_Acc_Uy * a1 * a1
                        Case 9
                            KLocal_1Rotula = K_Acc_Uy / Me.L * a1
                        Case 11
                            KLocal_1Rotula = K_Acc_Uy * a2 * a1
                    End Select
                Case 6
                    Select Case J
                        Case 2
                            KLocal_1Rotula = K_Acc_Uz / Me.L * a1
                        Case 6
                            KLocal_1Rotula = K_Acc_Uz * a1 * a1
                        Case 8
                            KLocal_1Rotula = -K_Acc_Uz / Me.L * a1
                        Case 12
                            KLocal_1Rotula = K_Acc_Uz * a2 * a1
                    End Select
                Case 7
                    Select Case J
                        Case 7
                            KLocal_1Rotula = Me.E * Me.A / Me.L
                    End Select
                Case 8
                    Select Case J
                        Case 8
                            KLocal_1Rotula = K_Acc_Uz / Me.L ^ 2
                        Case 12
                            KLocal_1Rotula = -K_Acc_Uz / Me.L * a2
                    End Select
                Case 9
                    Select Case J
                        Case 9
                            KLocal_1Rotula = K_Acc_Uy / Me.L ^ 2
                        Case 11
                            KLocal_1Rotula = K_Acc_Uy / Me.L * a2
                    End Select
                Case 10
                    Select Case J
                        Case 10
                            KLocal_1Rotula = Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                    End Select
                Case 11
                    Select Case J
                        Case 9
                            KLocal_1Rotula = K_Acc_Uy / Me.L * a2
                        Case 11
                            KLocal_1Rotula = K_Acc_Uy * a2 * a2
                    End Select
                Case 12
                    Select Case J
                        Case 8
                            KLocal_1Rotula = -K_Acc_Uz / Me.L * a2
                        Case 12
                            KLocal_1Rotula = K_Acc_Uz * a2 * a2
                    End Select
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Continuous element with optional shear deformation. The factors start at 1 with Fi = 0,
    ''' which gives the classical 12EI/L^3, 6EI/L^2, 4EI/L and 2EI/L terms; they are scaled only
    ''' when shear deformation is enabled.
    ''' </summary>
    Private Function KLocal_SinRotulas(ByVal I As Integer, ByVal J As Integer) As Double
        Try
            Dim Fi_y As Double = 0
            Dim kz_y As Double = 1
            Dim kz_ay As Double = 1
            Dim Fi_z As Double = 0
            Dim kz_z As Double = 1
            Dim kz_az As Double = 1
            Dim k_ar_Aeff As Double

            k_ar_Aeff = K_ar * A
            'K_ar = k_coeficiente reducción cortante tabla Roark 4ed pág.62
            'Aefect = Área efectiva del elemento sometida a esfuerzo de cortante
            'Aefect = Ap / k_ar --> Area considerando todo el perímetro del perfil
            If _UsarDeformacionPorCortante = True And Me.G > 0 And k_ar_Aeff > 0 Then
                ' Fi is half the Timoshenko ratio Phi = 12EI/(G·As·L^2). So kz = 1/(1 + 2Fi)
                ' equals 1/(1 + Phi), kz_a gives (4 + Phi)/(4(1 + Phi)) for the direct rotation
                ' terms, and kz(1 − Fi) gives (2 − Phi)/(2(1 + Phi)) for the carry-over terms.
                ' Example: Fi = 0.5 gives kz = 0.5, kz_a = 0.625 and a carry-over factor of 0.25.
                Fi_y = 6 * Me.E * Me.Iy / Me.L ^ 2 / k_ar_Aeff / Me.G
                kz_y = 1 / (1 + 2 * Fi_y)
                kz_ay = kz_y * (1 + Fi_y / 2)

                Fi_z = 6 * Me.E * Me.Iz / Me.L ^ 2 / k_ar_Aeff / Me.G
                kz_z = 1 / (1 + 2 * Fi_z)
                kz_az = kz_z * (1 + Fi_z / 2)
            End If
            ' Only the (I, J) pairs that CalculaS reads are listed. Any other pair returns 0, so
            ' the full matrix cannot be read entry by entry from here.
            Select Case I
                Case 1
                    Select Case J
                        Case 1
                            KLocal_SinRotulas = Me.E * Me.A / Me.L
                        Case 7
                            KLocal_SinRotulas = -Me.E * Me.A / Me.L
                    End Select
                Case 2
                    Select Case J
                        Case 2
                            KLocal_SinRotulas = 12 * Me.E * Me.Iz / Me.L ^ 3 * kz_z
                        Case 6
                            KLocal_SinRotulas = 6 * Me.E * Me.Iz / Me.L ^ 2 * kz_z
                        Case 8
                            KLocal_SinRotulas = -12 * Me.E * Me.Iz / Me.L ^ 3 * kz_z
                        Case 12
                            KLocal_SinRotulas = 6 * Me.E * Me.Iz / Me.L ^ 2 * kz_z
                    End Select
                Case 3
                    Select Case J
                        Case 3
                            KLocal_SinRotulas = 12 * Me.E * Me.Iy / Me.L ^ 3 * kz_y
                        Case 5
                            KLocal_SinRotulas = -6 * Me.E * Me.Iy / Me.L ^ 2 * kz_y
                        Case 9
                            KLocal_SinRotulas = -12 * Me.E * Me.Iy / Me.L ^ 3 * kz_y
                        Case 11
                            KLocal_SinRotulas = -6 * Me.E * Me.Iy / Me.L ^ 2 * kz_y
                    End Select
                Case 4
                    Select Case J
                        Case 4
                            KLocal_SinRotulas = Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                        Case 10
                            KLocal_SinRotulas = -Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                    End Select
                Case 5
                    Select Case J
                        Case 3
                            KLocal_SinRotulas = -6 * Me.E * Me.Iy / Me.L ^ 2 * kz_y
                        Case 5
                            KLocal_SinRotulas = 4 * Me.E * Me.Iy / Me.L * kz_ay
                        Case 9
                            KLocal_SinRotulas = 6 * Me.E * Me.Iy / Me.L ^ 2 * kz_y
                        Case 11
                            ' The carry-over factor kz(1 − Fi) shrinks faster than the direct
                            ' factor and becomes negative once Fi exceeds 1.
                            KLocal_SinRotulas = 2 * Me.E * Me.Iy / Me.L * (kz_y * (1 - Fi_y))
                    End Select
                Case 6
                    Select Case J
                        Case 2
                            KLocal_SinRotulas = 6 * Me.E * Me.Iz / Me.L ^ 2 * kz_z
                        Case 6
                            KLocal_SinRotulas = 4 * Me.E * Me.Iz / Me.L * kz_az
                        Case 8
                            KLocal_SinRotulas = -6 * Me.E * Me.Iz / Me.L ^ 2 * kz_z
                        Case 12
                            KLocal_SinRotulas = 2 * Me.E * Me.Iz / Me.L * kz_z * (1 - Fi_z)
                    End Select
                Case 7
                    Select Case J
                        Case 7
                            KLocal_SinRotulas = Me.E * Me.A / Me.L
                    End Select
                Case 8
                    Select Case J
                        Case 8
                            KLocal_SinRotulas = 12 * Me.E * Me.Iz / Me.L ^ 3 * kz_z
                        Case 12
                            KLocal_SinRotulas = -6 * Me.E * Me.Iz / Me.L ^ 2 * kz_z
                    End Select
                Case 9
                    Select Case J
                        Case 9
                            KLocal_SinRotulas = 12 * Me.E * Me.Iy / Me.L ^ 3 * kz_y
                        Case 11
                            KLocal_SinRotulas = 6 * Me.E * Me.Iy / Me.L ^ 2 * kz_y
                    End Select
                Case 10
                    Select Case J
                        Case 10
                            KLocal_SinRotulas = Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                    End Select
                Case 11
                    Select Case J
                        Case 9
                            KLocal_SinRotulas = 6 * Me.E * Me.Iy / Me.L ^ 2 * kz_y
                        Case 11
                            KLocal_SinRotulas = 4 * Me.E * Me.Iy / Me.L * kz_ay
                    End Select
                Case 12
                    Select Case J
                        Case 8
                            KLocal_SinRotulas = -6 * Me.E * Me.Iz / Me.L ^ 2 * kz_z
                        Case 12
                            KLocal_SinRotulas = 4 * Me.E * Me.Iz / Me.L * kz_az
                    End Select
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Continuous element under axial compression using stability functions built from FiP =
    ''' L·sqrt(−P/EI). Tension, or compression too small to pass the threshold, falls back to
    ''' KLocal_SinRotulas. Shear deformation factors are not applied inside this branch.
    ''' PDeltaCancelar is ByRef so the caller can see that the critical load was reached.
    ''' </summary>
    Private Function KLocal_SinRotulas_PDelta(ByVal I As Integer, ByVal J As Integer, ByVal PDeltaMaxUy As Double, PDeltaMaxUz As Double, ByRef PDeltaCancelar As Boolean) As Double
        Try
            Dim FiPy As Double ' Phi_py
            Dim FiPz As Double ' Phi_pz

            Dim Cy As Double
            Dim Sy As Double
            Dim KY1_Acc As Double
            Dim KY2_Acc As Double

            Dim Cz As Double
            Dim Sz As Double
            Dim KZ1_Acc As Double
            Dim KZ2_Acc As Double

            ' A negative AxilPDelta is compression. A positive value skips to the plain stiffness
            ' in the Else below.
            If AxilPDelta < 0 Then
                Dim EIy As Double = Me.E * Me.Iy
                Dim EIz As Double = Me.E * Me.Iz

                If EIy <> 0 Then
                    ' Example: AxilPDelta = −1000, E·Iy = 1e6 and L = 10 give FiPy =
                    ' 10·sqrt(0.001) ≈ 0.316, well below 4.49. When EIy is 0, FiPy stays 0.
                    FiPy = Me.L * System.Math.Sqrt(-Me.AxilPDelta / EIy)
                End If
                If EIz <> 0 Then
                    FiPz = Me.L * System.Math.Sqrt(-Me.AxilPDelta / EIz)
                End If

                If FiPy > PDeltaMaxUy Then
                    PDeltaMaxUy = FiPy
                End If
                If FiPz > PDeltaMaxUz Then
                    PDeltaMaxUz = FiPz
                End If

                ' At or beyond the limit, the term is returned as 0 and PDeltaCancelar is set. The
                ' message box appears only if the flag was still False on entry, so a caller that
                ' passes the same flag through repeated calls sees it only once.
                If FiPy >= 4.49 Then  ' Carga crítica de pandeo FiPy = PI / 2 * As2(0.5) = 4.49
                    If PDeltaCancelar = False Then
                        MsgBox("Cancelado: Se ha superado la carga crítica:  Axil aplicado:" & Me.AxilPDelta & vbNewLine & " ** DEBE CANCELAR EL CALCULO ** ")
                    End If
                    PDeltaCancelar = True
                    Exit Function
                End If
                If FiPz >= 4.49 Then  ' Carga crítica de pandeo FiPz = PI / 2 * As2(0.5) = 4.49
                    If PDeltaCancelar = False Then
                        MsgBox("Cancelado: Se ha superado la carga crítica:  Axil aplicado:" & Me.AxilPDelta)
                    End If
                    PDeltaCancelar = True
                    Exit Function
                End If

                Sy = System.Math.Sin(FiPy)
                Cy = System.Math.Cos(FiPy)

                EIz = Me.E * Me.Iz
                Sz = System.Math.Sin(FiPz)
                Cz = System.Math.Cos(FiPz)

                ' This writes to the property itself, so later reads see the raised value.
                If Me.PDelta_UComprMinima < 0.001 Then
                    Me.PDelta_UComprMinima = 0.001
                End If
                'No hay que incrementar la matriz de rigidez si la carga axil de compresión no produce un valor
                ' de phiP superior al establecido como mínimo.
                Select Case I
                    ' Axial and torsion rows do not depend on compression and go straight on to
                    ' the table below.
                    Case 1, 4, 7, 10
                    Case 2, 6, 8, 12
                        ' As FiP approaches 0, the numerator and denominator of the stability
                        ' functions both shrink like FiP^4 and the quotient loses precision; the
                        ' plain terms are its limit. Rows of one bending plane test FiPz and rows
                        ' of the other test FiPy, so one plane may fall back while the other does
                        ' not. The fallback includes shear factors when they are enabled.
                        If FiPz < Me.PDelta_UComprMinima Then
                            Return KLocal_SinRotulas(I, J)
                        End If
                    Case 3, 5, 9, 11
                        If FiPy < Me.PDelta_UComprMinima Then
                            Return KLocal_SinRotulas(I, J)
                        End If
                End Select

                If EIy = 0 Then
                    KY1_Acc = 0
                    KY2_Acc = 0
                Else
                    ' PAUX = 2 − 2cos − FiP·sin. As FiP approaches 0, KY1 tends to 4EI/L and KY2
                    ' to 2EI/L, which are the direct and carry-over terms of the plain element;
                    ' KY1 falls as compression grows. A zero PAUX or L gives zero terms rather
                    ' than Infinity or NaN.
                    Dim PAUX As Double = (2 - 2 * Cy - FiPy * Sy)
                    If PAUX = 0 Or Me.L = 0 Then
                        KY1_Acc = 0
                        KY2_Acc = 0
                    Else
                        KY1_Acc = FiPy * (Sy - FiPy * Cy) * EIy / (PAUX * L)
                        KY2_Acc = FiPy * (FiPy - Sy) * EIy / (PAUX * L)
                    End If

                End If
                If EIz = 0 Then
                    KZ1_Acc = 0
                    KZ2_Acc = 0
                Else
                    Dim PAUX As Double = (2 - 2 * Cz - FiPz * Sz)
                    If PAUX = 0 Or Me.L = 0 Then
                        KZ1_Acc = 0
                        KZ2_Acc = 0
                    Else
                        KZ1_Acc = FiPz * (Sz - FiPz * Cz) * EIz / (PAUX * L)
                        KZ2_Acc = FiPz * (FiPz - Sz) * EIz / (PAUX * L)
                    End If
                End If

            Else
                Return KLocal_SinRotulas(I, J)
            End If

            Select Case I
                Case 1
                    Select Case J
                        Case 1  ' AXIL
                            KLocal_SinRotulas_PDelta = Me.E * Me.A / Me.L
                        Case 7
                            KLocal_SinRotulas_PDelta = -Me.E * Me.A / Me.L
                    End Select
                Case 2
                    Select Case J
                        Case 2
                            ' 2(K1 + K2)/L^2 tends to 12EI/L^3. Adding AxilPDelta/L, which is
                            ' negative under compression, softens the translation stiffness.
                            KLocal_SinRotulas_PDelta = 2 * (KZ1_Acc + KZ2_Acc) / System.Math.Pow(L, 2) + AxilPDelta / L
                        Case 6
                            ' (K1 + K2)/L tends to 6EI/L^2 and keeps the same signs as the
                            ' matching terms of KLocal_SinRotulas.
                            KLocal_SinRotulas_PDelta = (KZ1_Acc + KZ2_Acc) / L
                        Case 8
                            KLocal_SinRotulas_PDelta = -2 * (KZ1_Acc + KZ2_Acc) / System.Math.Pow(L, 2) - AxilPDelta / L
                        Case 12
                            KLocal_SinRotulas_PDelta = (KZ1_Acc + KZ2_Acc) / L
                    End Select
                Case 3
                    Select Case J
                        Case 3
                            KLocal_SinRotulas_PDelta = (2 * (KY1_Acc + KY2_Acc) / System.Math.Pow(L, 2) + AxilPDelta / L)
                        Case 5
                            KLocal_SinRotulas_PDelta = (-(KY1_Acc + KY2_Acc) / L)
                        Case 9
                            KLocal_SinRotulas_PDelta = (-2 * (KY1_Acc + KY2_Acc) / System.Math.Pow(L, 2) - AxilPDelta / L)
                        Case 11
                            KLocal_SinRotulas_PDelta = (-(KY1_Acc + KY2_Acc) / L)
                    End Select
                Case 4
                    Select Case J
                        Case 4
                            KLocal_SinRotulas_PDelta = Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                        Case 10
                            KLocal_SinRotulas_PDelta = -Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                    End Select
                Case 5
                    Select Case J
                        Case 3
                            KLocal_SinRotulas_PDelta = (-(KY1_Acc + KY2_Acc) / L)
                        Case 5
                            ' Direct rotation terms take KY1 or KZ1, and carry-over terms take KY2
                            ' or KZ2.
                            KLocal_SinRotulas_PDelta = KY1_Acc
                        Case 9
                            KLocal_SinRotulas_PDelta = ((KY1_Acc + KY2_Acc) / L)
                        Case 11
                            KLocal_SinRotulas_PDelta = (KY2_Acc)
                    End Select
                Case 6
                    Select Case J
                        Case 2
                            KLocal_SinRotulas_PDelta = ((KZ1_Acc + KZ2_Acc) / L)
                        Case 6
                            KLocal_SinRotulas_PDelta = (KZ1_Acc)
                        Case 8
                            KLocal_SinRotulas_PDelta = (-(KZ1_Acc + KZ2_Acc) / L)
                        Case 12
                            KLocal_SinRotulas_PDelta = (KZ2_Acc)
                    End Select
                Case 7
                    Select Case J
                        Case 7
                            KLocal_SinRotulas_PDelta = Me.E * Me.A / Me.L
                    End Select
                Case 8
                    Select Case J
                        Case 8
                            KLocal_SinRotulas_PDelta = (2 * (KZ1_Acc + KZ2_Acc) / System.Math.Pow(L, 2) + AxilPDelta / L)
                        Case 12
                            KLocal_SinRotulas_PDelta = (-(KZ1_Acc + KZ2_Acc) / L)
                    End Select
                Case 9
                    Select Case J
                        Case 9
                            KLocal_SinRotulas_PDelta = (2 * (KY1_Acc + KY2_Acc) / System.Math.Pow(L, 2) + AxilPDelta / L)
                        Case 11
                            KLocal_SinRotulas_PDelta = ((KY1_Acc + KY2_Acc) / L)
                    End Select
                Case 10
                    Select Case J
                        Case 10
                            KLocal_SinRotulas_PDelta = Me.E * Me.Jx / 2 / (1 + Me.Mu) / Me.L
                    End Select
                Case 11
                    Select Case J
                        Case 9
                            KLocal_SinRotulas_PDelta = ((KY1_Acc + KY2_Acc) / L)
                        Case 11
                            KLocal_SinRotulas_PDelta = (KY1_Acc)
                    End Select
                Case 12
                    Select Case J
                        Case 8
                            KLocal_SinRotulas_PDelta = (-(KZ1_Acc + KZ2_Acc) / L)
                        Case 12
                            KLocal_SinRotulas_PDelta = (KZ1_Acc)
                    End Select
            End Select

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Returns one term of the rotated 6x6 block Matriz (1 end A, 2 end B, 3 coupling), an entry of
    ''' Tᵀ·k·T formed as a sum of MT-row products times S terms without building either matrix. II
    ''' and JJ pass through Posi first; the remapped values 1–3 select translations and 4–6 select
    ''' rotations, and each one picks a column within the rows of MT.
    ''' </summary>
    Public Function KGlobal(ByVal II As Integer, ByVal JJ As Integer, ByVal Matriz As Integer) As Double
        Try
            Dim SII, SJJ As Integer
            SII = Me.Posi(II)
            SJJ = Me.Posi(JJ)
            ' An index whose Posi entry lies outside 1–6 matches no Case, and the result is 0.
            Select Case SII
                Case 1, 2, 3
                    Select Case SJJ
                        Case 1, 2, 3
                            ' Row 1 of MT pairs with S(1) (DOF 1–1), row 2 with S(2) (DOF 2–2) and
                            ' row 3 with S(5) (DOF 3–3). With MT equal to the identity and II = JJ
                            ' = 1, this gives just S(1, Matriz).
                            KGlobal = Me.MT(SJJ) * Me.MT(SII) * S(1, Matriz) + Me.MT(3 + SJJ) * Me.MT(SII + 3) * S(2, Matriz) + Me.MT(6 + SJJ) * Me.MT(SII + 6) * S(5, Matriz)
                        Case 4, 5, 6
                            ' Only the two bending couplings remain: row-3 translation with row-2
                            ' rotation through S(6) (DOF 3–5), and row-2 translation with row-3
                            ' rotation through S(3) (DOF 2–6).
                            KGlobal = Me.MT(SJJ) * Me.MT(SII + 6) * S(6, Matriz) + Me.MT(3 + SJJ) * Me.MT(SII + 3) * S(3, Matriz)
                    End Select
                Case 4, 5, 6
                    Select Case SJJ
                        Case 1, 2, 3
                            ' Uses the transposed terms S(4) (DOF 6–2) and S(7) (DOF 5–3), which
                            ' differ from S(3) and S(6) in the coupling block.
                            KGlobal = Me.MT(SJJ + 3) * Me.MT(SII + 3) * S(4, Matriz) + Me.MT(6 + SJJ) * Me.MT(SII) * S(7, Matriz)
                        Case 4, 5, 6
                            ' MT(SII − 3) reaches row 1 for the torsion term S(8). Rows 2 and 3
                            ' pair with S(9) (DOF 5–5) and S(10) (DOF 6–6).
                            KGlobal = Me.MT(SJJ - 3) * Me.MT(SII - 3) * S(8, Matriz) _
                                      + Me.MT(SJJ) * Me.MT(SII) * S(9, Matriz) + Me.MT(3 + SJJ) * Me.MT(SII + 3) * S(10, Matriz)
                    End Select
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Row 1, (C1C2, S1C2, S2), depends only on the first two pairs; SAlfa and CAlfa turn rows 2
    ''' and 3 about it. Example: C1 = C2 = CAlfa = 1 with all sines 0 gives the identity, so local
    ''' and global axes coincide.
    ''' </summary>
    Public Sub CalculaT()
        Try
            MT(1) = Me.C1 * Me.C2
            MT(2) = Me.S1 * Me.C2
            MT(3) = Me.S2
            MT(4) = -(Me.C1 * Me.S2 * Me.SAlfa + Me.S1 * Me.CAlfa)
            MT(5) = -Me.S1 * Me.S2 * Me.SAlfa + Me.C1 * Me.CAlfa
            MT(6) = Me.C2 * Me.SAlfa
            MT(7) = -Me.S2 * Me.C1 * Me.CAlfa + Me.S1 * Me.SAlfa
            MT(8) = -(Me.S1 * Me.S2 * Me.CAlfa + Me.C1 * Me.SAlfa)
            MT(9) = Me.C2 * Me.CAlfa
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the DOF flags and the inverse of OrdenG, then fills S by calling KLocal for exactly
    ''' thirty pairs. OrdenL and OrdenG are read at indices 1–6, so each needs at least seven
    ''' elements.
    ''' </summary>
    Public Sub CalculaS(ByVal OrdenL() As Boolean, ByVal OrdenG() As Integer, ByVal UsarDefPorCortante As Boolean)
        Try
            ' Calcula Matriz en Coordenadas locales
            Dim I, J As Integer
            _UsarDeformacionPorCortante = UsarDefPorCortante
            For I = 1 To 6
                'Posición de la coordenada Global del GDL Número I
                For J = 1 To 6
                    If OrdenG(I) = J Then
                        Posi(J) = I
                        Exit For
                    End If
                Next J
                OrdenLocal(I) = OrdenL(I)
            Next I

            ' No P-delta arguments are passed, so PDeltaMaxUy, PDeltaMaxUz and PDeltaCancelar take
            ' their defaults on every call.
            S(1, 1) = KLocal(1, 1)
            S(2, 1) = KLocal(2, 2)
            S(3, 1) = KLocal(2, 6)
            S(4, 1) = KLocal(6, 2)
            S(5, 1) = KLocal(3, 3)
            S(6, 1) = KLocal(3, 5)
            S(7, 1) = KLocal(5, 3)
            S(8, 1) = KLocal(4, 4)

            S(9, 1) = KLocal(5, 5)
            S(10, 1) = KLocal(6, 6)

            S(1, 2) = KLocal(7, 7)
            S(2, 2) = KLocal(8, 8)
            S(3, 2) = KLocal(8, 12)
            S(4, 2) = KLocal(12, 8)
            S(5, 2) = KLocal(9, 9)
            S(6, 2) = KLocal(9, 11)
            S(7, 2) = KLocal(11, 9)
            S(8, 2) = KLocal(10, 10)

            S(9, 2) = KLocal(11, 11)
            S(10, 2) = KLocal(12, 12)

            S(1, 3) = KLocal(1, 7)
            S(2, 3) = KLocal(2, 8)
            S(3, 3) = KLocal(2, 12)
            ' In the continuous element, (2, 12) is +6EIz/L^2 while (6, 8) is −6EIz/L^2. This is
            ' why S keeps both orientations for the coupling block.
            S(4, 3) = KLocal(6, 8)
            S(5, 3) = KLocal(3, 9)
            S(6, 3) = KLocal(3, 11)
            S(7, 3) = KLocal(5, 9)
            S(8, 3) = KLocal(4, 10)
            S(9, 3) = KLocal(5, 11)
            S(10, 3) = KLocal(6, 12)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Public Function T(ByVal I As Integer) As Double
        T = Me.MT(I)
    End Function
    ''' <summary>
    ''' Turns the 12 global displacements DG into 12 local end forces, EsfLocal = k·T·DG. DG holds
    ''' translations at 1–3 and 7–9 and rotations at 4–6 and 10–12. OrdenL here is the caller's
    ''' array, not the copy CalculaS stored, and local DOFs it marks False keep zero displacement.
    ''' </summary>
    Public Sub CalcFuerzas(ByRef DG() As Double, ByRef EsfLocal() As Double, ByRef OrdenL() As Boolean)
        Try
            Dim II, K As Integer
            Dim PosI As Integer
            Dim DesplLoc(12) As Double
            ' DG Contiene los desplazamientos y Giros en las coordenadas Globales
            For II = 1 To 6
                If OrdenL(II) = True Then
                    If II < 4 Then
                        ' II = 1, 2, 3 take the rows that start at MT(1), MT(4) and MT(7) with the
                        ' translation components; II = 4, 5, 6 take the same rows with K = 3, the
                        ' rotation components. Example: II = 5 gives PosI = 4, so DesplLoc(5) is
                        ' row 2 of MT dotted with DG(4..6).
                        PosI = (II - 1) * 3 + 1
                        K = 0
                    Else
                        PosI = (II - 3 - 1) * 3 + 1
                        K = 3
                    End If
                    DesplLoc(II) = Me.MT(PosI) * DG(1 + K) + Me.MT(PosI + 1) * DG(2 + K) + Me.MT(PosI + 2) * DG(3 + K)
                    DesplLoc(II + 6) = Me.MT(PosI) * DG(7 + K) + Me.MT(PosI + 1) * DG(8 + K) + Me.MT(PosI + 2) * DG(9 + K)
                End If
            Next II

            ' Each force is one row of the local matrix times DesplLoc, using only its nonzero
            ' terms. Axial and torsion forces couple one DOF at each end, while each bending force
            ' couples a translation and a rotation at both ends.
            EsfLocal(1) = S(1, 1) * DesplLoc(1) + S(1, 3) * DesplLoc(7) 'N(A)
            EsfLocal(2) = S(2, 1) * DesplLoc(2) + S(2, 3) * DesplLoc(8) + S(3, 1) * DesplLoc(6) + S(3, 3) * DesplLoc(12) 'Cz(A)
            EsfLocal(3) = S(5, 1) * DesplLoc(3) + S(5, 3) * DesplLoc(9) + S(6, 1) * DesplLoc(5) + S(6, 3) * DesplLoc(11) ' Cy(A)
            EsfLocal(4) = S(8, 1) * DesplLoc(4) + S(8, 3) * DesplLoc(10) ' Mt(A)
            EsfLocal(5) = S(7, 1) * DesplLoc(3) + S(7, 3) * DesplLoc(9) + S(9, 1) * DesplLoc(5) + S(9, 3) * DesplLoc(11) ' My(A)
            EsfLocal(6) = S(4, 1) * DesplLoc(2) + S(4, 3) * DesplLoc(8) + S(10, 1) * DesplLoc(6) + S(10, 3) * DesplLoc(12) ' Mz(A)

            ' End-B rows reuse the symmetric mirror terms. For example, EsfLocal(8) uses S(4, 3) =
            ' KLocal(6, 8) as the (8, 6) term, and EsfLocal(12) uses S(3, 3) = KLocal(2, 12) as
            ' the (12, 2) term.
            EsfLocal(7) = S(1, 3) * DesplLoc(1) + S(1, 2) * DesplLoc(7) ' N(B)
            EsfLocal(8) = S(2, 3) * DesplLoc(2) + S(2, 2) * DesplLoc(8) + S(4, 3) * DesplLoc(6) + S(3, 2) * DesplLoc(12) ' Cz(B)
            EsfLocal(9) = S(5, 3) * DesplLoc(3) + S(5, 2) * DesplLoc(9) + S(7, 3) * DesplLoc(5) + S(6, 2) * DesplLoc(11) ' Cy(B)
            EsfLocal(10) = S(8, 3) * DesplLoc(4) + S(8, 2) * DesplLoc(10) ' Mt(B)
            EsfLocal(11) = S(6, 3) * DesplLoc(3) + S(7, 2) * DesplLoc(9) + S(9, 3) * DesplLoc(5) + S(9, 2) * DesplLoc(11) ' My(B)
            EsfLocal(12) = S(3, 3) * DesplLoc(2) + S(4, 2) * DesplLoc(8) + S(10, 3) * DesplLoc(6) + S(10, 2) * DesplLoc(12) ' Mz(B)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
