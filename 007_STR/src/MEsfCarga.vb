' Evaluates, at a distance X along one bar of length L, the ordinates of internal-force diagrams
' and deflection curves for six load families, each marked by a suffix (CP, MB, SC, SP, TD, TE).
' The private *_DEBIDO_* functions return end values for Node 1 (start) or Node 2 (end) under a
' Rotula code: 0 keeps both end moments, 1 zeroes the node 1 moment, 2 zeroes the node 2 moment
' and 3 zeroes both. The public ValorEmp_* functions pick a diagram by Ley (1 axial, 2 and 3
' shear, 4 torsion left at 0, 5 and 6 moment) and take the load value from Barra.PTrans. They
' build each ordinate as a straight line between end values (Val_Diag_Lineal), adding the
' simple-span curve from the val_mom_* functions for moments. The module keeps no state, so the
' functions can be called in any order.
Imports SW.Util

Module MEsfCarga
    ''' <summary>
    ''' End moment for a concentrated force P at distance AA from node 1, with b = L − AA. Rotula 0
    ''' gives P·a·b²/L² at node 1 and −P·a²·b/L² at node 2. Example P=10, L=4, AA=1: node 1 gives
    ''' 10·1·9/16 = 5.625 and node 2 gives −10·1·3/16 = −1.875.
    ''' </summary>
    Private Function M_DebidoCP(Node As Integer, Rotula As Integer, P As Double, L As Double, AA As Double) As Double
        ' A zero span or zero load leaves through Exit Function, which returns the Double default
        ' 0. A Node or Rotula that matches no case also returns 0, and the same holds for every
        ' *_DEBIDO_* function below.
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Select Case Node
            Case 1
                Select Case Rotula
                    Case 0
                        Return P * AA * (L - AA) ^ 2 / L ^ 2
                    Case 1
                        Return 0
                    Case 2
                        ' With node 2 released, node 1 takes the propped-end moment; AA = L/2
                        ' gives P·(L/4)·0.75 = 3·P·L/16.
                        Return P * AA / 2 * (2 - AA / L * (3 - AA / L))
                    Case 3
                        Return 0
                End Select
            Case 2
                Select Case Rotula
                    Case 0
                        Return -P * AA ^ 2 * (L - AA) / L ^ 2
                    Case 1
                        ' Mirror of the node 2 released case, measured from node 2 with L − AA in
                        ' place of AA, and negated.
                        Return -P * (L - AA) / 2 * (2 - (L - AA) / L * (3 - (L - AA) / L))
                    Case 2
                        Return 0
                    Case 3
                        Return 0
                End Select
        End Select
    End Function
    ''' <summary>
    ''' End moments for a couple P applied at AA; val_mom_mb shows the simple-span moment jumping by
    ''' P there. Rotula 0 gives P·b·(2a − b)/L² at node 1, where 3·AA − L equals 2a − b, and P·a·(2b
    ''' − a)/L² at node 2. Example P=10, L=4, AA=1: −1.875 and 3.125.
    ''' </summary>
    Private Function M_DEBIDO_MB(Node As Integer, Rotula As Integer, P As Double, L As Double, AA As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Select Case Node
            Case 1
                Select Case Rotula
                    Case 0
                        Return P * (L - AA) / (L ^ 2) * (3 * AA - L)
                    Case 1
                        Return 0
                    Case 2
                        ' With node 2 released, AA = 0 gives −P: node 1 carries the whole couple.
                        Return -P / 2 * (2 - 3 * AA / L * (2 - AA / L))
                    Case 3
                        Return 0
                End Select
            Case 2
                Select Case Rotula
                    Case 0
                        Return P * AA / (L ^ 2) * (2 * (L - AA) - AA)
                    Case 1
                        Return -P / 2 * (2 - 3 * (L - AA) / L * (2 - (L - AA) / L))
                    Case 2
                        Return 0
                    Case 3
                        Return 0
                End Select
        End Select
    End Function
    ''' <summary>
    ''' End moments for intensity P over the whole span: P·L²/12 with both ends restrained, or
    ''' P·L²/8 at the restrained end when the other end is released. Example P=2, L=6: 6 or 9,
    ''' negated at node 2.
    ''' </summary>
    Private Function M_DEBIDO_SC(Node As Integer, Rotula As Integer, P As Double, L As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Select Case Node
            Case 1
                Select Case Rotula
                    Case 0
                        Return P * L * L / 12
                    Case 1
                        Return 0
                    Case 2
                        Return P * L * L / 8
                    Case 3
                        Return 0
                End Select
            Case 2
                Select Case Rotula
                    Case 0
                        Return -P * L * L / 12
                    Case 1
                        Return -P * L * L / 8
                    Case 2
                        Return 0
                    Case 3
                        Return 0
                End Select
        End Select
    End Function
    ''' <summary>
    ''' End moments for intensity P over a stretch of length L2 that starts L1 from node 1, leaving
    ''' L − L1 − L2 unloaded next to node 2. For Rotula 0, d1 is the loaded length, d2 the distance
    ''' from node 1 to the load centre and d3 the distance from that centre to node 2. With L1 = 0
    ''' and L2 = L the result reduces to ±P·L²/12, matching M_DEBIDO_SC.
    ''' </summary>
    Private Function M_DEBIDO_SP(Node As Integer, Rotula As Integer, P As Double, L As Double, L1 As Double, L2 As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Dim d1 As Double, d2 As Double, d3 As Double, d4 As Double
        Select Case Node
            Case 1
                Select Case Rotula
                    Case 0
                        d1 = L2
                        d2 = L1 + L2 / 2
                        d3 = L - d2
                        Return P * d1 / 12 / L / L * (12 * d2 * d3 ^ 2 + d1 ^ 2 * (L - 3 * d3))
                    Case 1
                        Return 0
                    Case 2
                        ' Here d1 is the unloaded length next to node 2 and d3 the distance from
                        ' node 2 to the far edge of the load. A full-span load gives d1 = 0 and d3
                        ' = L, so the result is P·L²/8 as in M_DEBIDO_SC.
                        d1 = L - L1 - L2
                        d3 = d1 + L2
                        Return P / 8 / L / L * (d3 ^ 2 - d1 ^ 2) * (2 * L ^ 2 - d1 ^ 2 - d3 ^ 2)
                    Case 3
                        Return 0
                End Select
            Case 2
                Select Case Rotula
                    Case 0
                        d1 = L2
                        d2 = L1 + L2 / 2
                        d3 = L - d2
                        Return -P * d1 / 12 / L / L * (12 * d2 ^ 2 * d3 + d1 ^ 2 * (L - 3 * d2))
                    Case 1
                        ' Mirror case measured from node 1: L1 and d4 = L1 + L2 bound the load. A
                        ' full-span load again gives −P·L²/8.
                        d1 = L - L1 - L2
                        d4 = L1 + L2
                        Return -P / 8 / L / L * (d4 ^ 2 - L1 ^ 2) * (2 * L ^ 2 - L1 ^ 2 - d4 ^ 2)
                    Case 2
                        Return 0
                    Case 3
                        Return 0
                End Select
        End Select
    End Function
    ''' <summary>
    ''' End moments for a load whose intensity falls linearly from P at node 1 to zero at distance
    ''' L2, the shape that Val_Cort_TD and Val_Axil_TD integrate. With L2 = L, Rotula 0 gives
    ''' P·L²/20 and −P·L²/30; for P=2, L=6 that is 3.6 and −2.4.
    ''' </summary>
    Private Function M_DEBIDO_TD(Node As Integer, Rotula As Integer, P As Double, L As Double, L2 As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Select Case Node
            Case 1
                Select Case Rotula
                    Case 0
                        Return P * L2 ^ 2 / 60 / L ^ 2 * (10 * L ^ 2 - 10 * L2 * L + 3 * L2 ^ 2)
                    Case 1
                        Return 0
                    Case 2
                        ' With L2 = L this is P·L²/15, the propped-end value when the heavy end is
                        ' restrained.
                        Return P * L2 ^ 2 / 120 / L ^ 2 * (20 * L ^ 2 - 15 * L2 * L + 3 * L2 ^ 2)
                    Case 3
                        Return 0
                End Select
            Case 2
                Select Case Rotula
                    Case 0
                        Return -P * L2 ^ 3 / 12 / L * (1 - 3 * L2 / 5 / L)
                    Case 1
                        Return -P * L2 ^ 2 / 12 * (1 - 3 * L2 ^ 2 / 10 / L ^ 2)
                    Case 2
                        Return 0
                    Case 3
                        Return 0
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Splits an axial force P applied at Dist between the ends in proportion to the opposite
    ''' segment, with both shares signed negative. Example P=10, L=4, Dist=1: −7.5 at node 1 and
    ''' −2.5 at node 2.
    ''' </summary>
    Private Function N_DEBIDO_CP(Node As Integer, P As Double, Dist As Double, L As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Select Case Node
            Case 1
                Return -P * (L - Dist) / L
            Case 2
                Return -P * Dist / L
        End Select
    End Function
    ''' <summary>
    ''' Both ends take half the total P·L. No zero guard is needed because nothing is divided, and
    ''' the ByRef parameters are only read.
    ''' </summary>
    Private Function N_DEBIDO_SC(ByRef P As Double, ByRef L As Double) As Double
        Return -P * L / 2
    End Function
    Private Function N_DEBIDO_SP(Node As Integer, P As Double, L As Double, L1 As Double, L2 As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        ' f is the unloaded length next to node 2. Each end takes the total P·L2 times the lever
        ' from the load centre to the other end, over L. Example P=2, L=10, L1=2, L2=4: f=4, node
        ' 1 gets −4.8 and node 2 gets −3.2, summing to −P·L2.
        Dim f As Double = L - L1 - L2
        Select Case Node
            Case 1

                Return -P * L2 * (f + L2 / 2) / L
            Case 2
                Return -P * L2 * (L1 + L2 / 2) / L
        End Select
    End Function
    ''' <summary>
    ''' Splits the triangular total P·L2/2 between the ends: node 2 takes the load's moment about
    ''' node 1 over L, and node 1 takes the rest. With P=2 and L2 = L = 6 the shares are −4 and −2.
    ''' </summary>
    Private Function N_DEBIDO_td(Node As Integer, P As Double, L As Double, L2 As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Select Case Node
            Case 1
                Return -P / L * (L * L2 / 2 - L2 ^ 2 / 6)
            Case 2
                Return -P * L2 ^ 2 / 6 / L
        End Select
    End Function
    ''' <summary>
    ''' Returns ±P·AEA with no dependence on span, positive at node 1 and negative at node 2.
    ''' </summary>
    Private Function N_DEBIDO_TE(Node As Integer, P As Double, AEA As Double) As Double
        '(1 ó 2) de tipo trapecial 
        Select Case Node
            Case 1
                Return P * AEA
            Case 2
                Return -P * AEA

        End Select
    End Function
    ''' <summary>
    ''' End shears for a concentrated force P at AA, signed negative like the other reactions here.
    ''' Rotula 3 gives the simple-span split, and Rotula 0 gives −P·b²·(3a + b)/L³ and −P·a²·(3b +
    ''' a)/L³. Example P=10, L=4, AA=1, Rotula 0: −8.4375 and −1.5625, summing to −P.
    ''' </summary>
    Private Function Q_DEBIDO_CP(Node As Integer, Rotula As Integer, P As Double, L As Double, AA As Double) As Double
        If P = 0 Then Exit Function
        If L = 0 Then Exit Function
        Select Case Node
            Case 1
                Select Case Rotula
                    Case 0
                        Return -P * (L - AA) ^ 2 / L ^ 3 * (3 * AA + (L - AA))
                    Case 1
                        Return -P * (L - AA) ^ 2 / 2 / L ^ 2 * (3 - (L - AA) / L)
                    Case 2
                        Return -P * (1 - (AA ^ 2 / 2 / L ^ 2) * (3 - AA / L))
                    Case 3
                        Return -P * (L - AA) / L
                End Select
            Case 2
                Select Case Rotula
                    Case 0
                        Return -P * AA ^ 2 / L ^ 3 * (3 * (L - AA) + AA)
                    Case 1
                        Return -P * (1 - ((L - AA) ^ 2 / 2 / L ^ 2) * (3 - (L - AA) / L))
                    Case 2
                        Return -P * AA ^ 2 / 2 / L ^ 2 * (3 - AA / L)
                    Case 3
                        Return -P * AA / L
                End Select
        End Select
    End Function
    ''' <summary>
    ''' End shears for a couple P at AA. The two nodes always get opposite signs, so their sum is
    ''' zero. Rotula 3 gives ∓P/L and Rotula 0 gives ∓6·P·a·b/L³; for P=10, L=4, AA=1 that is
    ''' ∓2.8125.
    ''' </summary>
    Private Function Q_DEBIDO_MB(Node As Integer, Rotula As Integer, P As Double, L As Double, AA As Double) As Double
        If P = 0 Then Exit Function
        If L = 0 Then Exit Function
        Select Case Node
            Case 1
                Select Case Rotula
                    Case 0
                        Return -6 * P * AA * (L - AA) / L ^ 3
                    Case 1
                        Return -P * 3 * (L - AA) / 2 / L ^ 2 * (2 - (L - AA) / L)
                    Case 2
                        Return -P * 3 * AA / 2 / L ^ 2 * (2 - AA / L)
                    Case 3
                        Return -P / L
                End Select
            Case 2
                Select Case Rotula
                    Case 0
                        Return 6 * P * AA * (L - AA) / L ^ 3
                    Case 1
                        Return P * 3 * (L - AA) / 2 / L ^ 2 * (2 - (L - AA) / L)
                    Case 2
                        Return P * 3 * AA / 2 / L ^ 2 * (2 - AA / L)
                    Case 3
                        Return P / L
                End Select
        End Select
    End Function
    ''' <summary>
    ''' No zero guards are needed, since a zero P or L already yields 0. Rotula 1 gives 3/8 of P·L
    ''' to node 1 and 5/8 to node 2, and Rotula 2 the reverse. Example P=2, L=8, Rotula 1: −6 and
    ''' −10.
    ''' </summary>
    Private Function Q_DEBIDO_SC(Node As Integer, Rotula As Integer, P As Double, L As Double) As Double
        Select Case Node
            Case 1
                Select Case Rotula
                    Case 0
                        Return -P * L / 2
                    Case 1
                        Return -P * 3 * L / 8
                    Case 2
                        Return -P * 5 * L / 8
                    Case 3
                        Return -P * L / 2
                End Select
            Case 2
                Select Case Rotula
                    Case 0
                        Return -P * L / 2
                    Case 1
                        Return -P * 5 * L / 8
                    Case 2
                        Return -P * 3 * L / 8
                    Case 3
                        Return -P * L / 2
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Starts from the simple-span reaction q and corrects it by the end moments from M_DEBIDO_SP,
    ''' subtracting (M0 + ML)/L at node 1 and adding it at node 2. It fetches only the moments the
    ''' Rotula code leaves non-zero. For a full-span load with Rotula 0, M0 + ML = 0, so both nodes
    ''' get −P·L/2.
    ''' </summary>
    Private Function Q_DEBIDO_SP(Node As Integer, Rotula As Integer, P As Double, L As Double, L1 As Double, L2 As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Dim c As Double = L - L1 - L2
        Dim q As Double, M0 As Double, ML As Double
        Select Case Node
            Case 1
                ' c is the unloaded length next to node 2, so L2/2 + c is the lever from the load
                ' centre to node 2.
                q = -P / L * (L2 / 2 + c) * L2
                Select Case Rotula
                    Case 0
                        M0 = M_DEBIDO_SP(1, Rotula, P, L, L1, L2)
                        ML = M_DEBIDO_SP(2, Rotula, P, L, L1, L2)
                        Return q - (M0 + ML) / L
                    Case 1
                        ML = M_DEBIDO_SP(2, Rotula, P, L, L1, L2)
                        Return q - ML / L
                    Case 2
                        M0 = M_DEBIDO_SP(1, Rotula, P, L, L1, L2)
                        Return q - M0 / L
                    Case 3
                        Return q
                End Select

            Case 2
                q = -P / L * (L2 / 2 + L1) * L2
                Select Case Rotula
                    Case 0
                        M0 = M_DEBIDO_SP(1, Rotula, P, L, L1, L2)
                        ML = M_DEBIDO_SP(2, Rotula, P, L, L1, L2)
                        Return q + (ML + M0) / L
                    Case 1
                        ML = M_DEBIDO_SP(2, Rotula, P, L, L1, L2)
                        Return q + ML / L
                    Case 2
                        M0 = M_DEBIDO_SP(1, Rotula, P, L, L1, L2)
                        Return q + M0 / L
                    Case 3
                        Return q
                End Select
        End Select

    End Function
    ''' <summary>
    ''' Same construction as Q_DEBIDO_SP, built on M_DEBIDO_TD. Example P=2, L=L2=6, Rotula 0: q is
    ''' −4 and −2, M0 + ML = 3.6 − 2.4 = 1.2, so node 1 gets −4.2 and node 2 gets −1.8, still
    ''' summing to −P·L2/2 = −6.
    ''' </summary>
    Private Function Q_DEBIDO_TD(Node As Integer, Rotula As Integer, P As Double, L As Double, L2 As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Dim q As Double, M0 As Double, ML As Double
        Select Case Node
            Case 1
                q = -P * L2 / 6 / L * (3 * L - L2)
                Select Case Rotula
                    Case 0
                        M0 = M_DEBIDO_TD(1, Rotula, P, L, L2)
                        ML = M_DEBIDO_TD(2, Rotula, P, L, L2)
                        Return q - (M0 + ML) / L
                    Case 1
                        ML = M_DEBIDO_TD(2, Rotula, P, L, L2)
                        Return q - ML / L
                    Case 2
                        M0 = M_DEBIDO_TD(1, Rotula, P, L, L2)
                        Return q - M0 / L
                    Case 3
                        Return q
                End Select

            Case 2
                q = -P * L2 ^ 2 / 6 / L
                Select Case Rotula
                    Case 0
                        M0 = M_DEBIDO_TD(1, Rotula, P, L, L2)
                        ML = M_DEBIDO_TD(2, Rotula, P, L, L2)
                        Return q + (ML + M0) / L
                    Case 1
                        ML = M_DEBIDO_TD(2, Rotula, P, L, L2)
                        Return q + ML / L
                    Case 2
                        M0 = M_DEBIDO_TD(1, Rotula, P, L, L2)
                        Return q + M0 / L
                    Case 3
                        Return q
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Lever-rule split used by ValorEmp_MB for Ley 4: node 1 gets −P·AA/L and node 2 gets −P·(L −
    ''' AA)/L. This pairing is the reverse of N_DEBIDO_CP, so ValorEmp_MB uses node 1 for X beyond
    ''' AA. Example P=10, L=4, AA=1: −2.5 and −7.5.
    ''' </summary>
    Private Function T_DEBIDO_MB(Node As Integer, P As Double, L As Double, AA As Double) As Double
        If L = 0 Then Exit Function
        If P = 0 Then Exit Function
        Select Case Node
            Case 1
                Return -P * AA / L
            Case 2
                Return -P * (L - AA) / L
        End Select
    End Function

    ''' <summary>
    ''' Axial ordinate for the partial load: constant −n1 before the load, linear across it,
    ''' constant n2 after it. Example P=2, L=10, L1=2, L2=4: 4.8 up to X=2, 0.8 at X=4, −3.2 from
    ''' X=6 on.
    ''' </summary>
    Public Function Val_Axil_SP(PCarga As Double, L1 As Double, L2 As Double, L As Double, X As Double) As Double
        ' fuerza normal
        Dim c As Double = (L - L1 - L2)
        Dim n1 As Double = N_DEBIDO_SP(1, PCarga, L, L1, L2)
        Dim n2 As Double = N_DEBIDO_SP(2, PCarga, L, L1, L2)
        If X <= L1 Then
            Return -n1
        ElseIf (X < (L1 + L2)) Then
            ' The line over the loaded length runs from −n1 to n2, so the pieces join without a
            ' jump at X = L1 and at X = L1 + L2.
            Return Val_Diag_Lineal(n1, n2, L2, (X - L1))
        Else
            Return n2
        End If

    End Function
    ''' <summary>
    ''' n2 plus the part of the load still ahead of X, P·(L2 − X)²/(2·L2). At X = 0 this equals n2 +
    ''' P·L2/2, which is −n1, and beyond L2 the value stays n2.
    ''' </summary>
    Public Function Val_Axil_TD(PCarga As Double, L2 As Double, L As Double, X As Double) As Double
        Dim n2 As Double = N_DEBIDO_td(2, PCarga, L, L2)
        If X <= L2 Then
            Return ((PCarga * (L2 - X) ^ 2 / 2 / L2) + n2)
        Else
            Return n2
        End If

    End Function
    ''' <summary>
    ''' Same three-piece shape as Val_Axil_SP, but the end levels come from Q_DEBIDO_SP, so the
    ''' Rotula code shifts the levels on both sides of the load.
    ''' </summary>
    Public Function Val_Cort_SP(PCarga As Double, L1 As Double, L2 As Double, L As Double, X As Double, Rotula As Integer) As Double
        'X de sólido PREDEFINIDO
        Dim c As Double = (L - L1 - L2)
        Dim q1 As Double = Q_DEBIDO_SP(1, Rotula, PCarga, L, L1, L2)
        Dim q2 As Double = Q_DEBIDO_SP(2, Rotula, PCarga, L, L1, L2)
        If X <= L1 Then
            Return -q1
        ElseIf (X < (L1 + L2)) Then
            Return Val_Diag_Lineal(q1, q2, L2, (X - L1))
        Else
            Return q2
        End If

    End Function
    ''' <summary>
    ''' Inside the triangle, subtracts from −q1 the load accumulated from node 1, P·X·(1 −
    ''' X/(2·L2)). At X = L2 this equals P·L2/2 and brings the value to q2. Example P=2, L=L2=6,
    ''' Rotula 3: 4 at X=0 and −2 at X=6.
    ''' </summary>
    Public Function Val_Cort_TD(PCarga As Double, L2 As Double, L As Double, X As Double, Rotula As Integer) As Double
        Dim q1 As Double = Q_DEBIDO_TD(1, Rotula, PCarga, L, L2)
        Dim q2 As Double = Q_DEBIDO_TD(2, Rotula, PCarga, L, L2)
        If X <= L2 Then
            Return -q1 - (PCarga * X * (1 - X / 2 / L2))
        Else
            Return q2
        End If
    End Function
    ''' <summary>
    ''' Deflection of a simply supported span under a concentrated force P at AA, with b = L − AA;
    ''' the right branch adds the (X − AA)³ term. Zero L or EI returns 0. Example P=1, L=2, AA=1,
    ''' EI=1, X=1 gives 1·(4 − 1 − 1)/12 = 1/6, which is P·L³/(48·EI).
    ''' </summary>
    Public Function Val_Def_CP(P As Double, AA As Double, EI As Double, L As Double, X As Double) As Double
        ' deformación desvío horizontal
        Dim b As Double = L - AA
        If L = 0 Then Exit Function
        If EI = 0 Then Exit Function
        If X <= AA Then
            Return P * b * X * (L ^ 2 - X ^ 2 - b ^ 2) / 6 / EI / L
        Else
            Return P * b * (L / b * (X - AA) ^ 3 + (L ^ 2 - b ^ 2) * X - X ^ 3) / 6 / L / EI
        End If
    End Function
    ''' <summary>
    ''' Deflection of a simply supported span under end moments M1 and M2; the X·(L − X) factor
    ''' makes it zero at both supports. A zero EI shows a modal message and returns 0, unlike the
    ''' other deflection functions, which return 0 silently.
    ''' </summary>
    Public Function Val_def_extmom(M1 As Double, M2 As Double, EI As Double, L As Double, X As Double) As Double
        ' deformación desvío horizontal
        If EI = 0 Then
            MsgBox("Comprobar rigidez", MsgBoxStyle.OkOnly)
            Exit Function
        End If
        If L = 0 Then Exit Function

        Return ((M2 + M1) * X + (-2 * M1 + M2) * (L)) * (X) * (L - X) / 6 / EI / L

    End Function
    ''' <summary>
    ''' Deflection for a couple mmm at AA, split at AA: the right branch mirrors the left one using
    ''' L − X and L − AA, and each branch vanishes at its own support.
    ''' </summary>
    Public Function Val_def_mb(mmm As Double, AA As Double, EI As Double, L As Double, X As Double) As Double
        If L = 0 Then Exit Function
        If EI = 0 Then Exit Function
        If X <= AA Then
            Return -mmm * (X) / 6 / (L) / EI * ((X) ^ 2 + 2 * (L) ^ 2 + 3 * (AA) ^ 2 - 6 * (AA) * (L))
        Else
            Return mmm * (L - X) / 6 / (L) / EI * ((L - X) ^ 2 + 2 * (L) ^ 2 + 3 * (L - AA) ^ 2 - 6 * (L - AA) * (L))
        End If

    End Function
    ''' <summary>
    ''' Computes q·X·(L³ − 2·L·X² + X³)/(24·EI). No L guard is needed because nothing is divided by
    ''' L. Example q=1, EI=1, L=2, X=1 gives 5/24, which is 5·q·L⁴/(384·EI).
    ''' </summary>
    Public Function val_def_sc(qq As Double, EI As Double, L As Double, X As Double) As Double
        If EI = 0 Then Exit Function
        Return +(qq * (X) * (-(L) * (X) ^ 2 * 2 + (X) ^ 3 + (L) ^ 3)) / 24 / EI
    End Function
    ''' <summary>
    ''' Here c is the loaded length, not the unloaded tail it means in the *_SP force functions. d
    ''' is the distance from node 1 to the load centre and f the distance from that centre to node
    ''' 2. The three branches cover the stretch before, on and after the load; d = 0 or f = 0
    ''' returns 0 because those branches divide by them.
    ''' </summary>
    Public Function val_def_sp(qq As Double, EI As Double, L As Double, X As Double, L1 As Double, c As Double) As Double
        If L = 0 Then Exit Function
        If EI = 0 Then Exit Function
        Dim d As Double = L1 + c / 2, f As Double = L - d
        Select Case X
            Case Is <= L1
                If d = 0 Then Exit Function
                Return qq * f * (c) / 6 / (EI) / (L) * X * (-(X) ^ 2 + d * (L + f - (c) ^ 2 / 4 / d))
            Case Is < (L1 + c)
                If d = 0 Then Exit Function
                Return qq / 24 / (EI) / (L) * ((L) * ((X) - (d - c / 2)) ^ 4 - 4 * f * (c) * (X) ^ 3 + 4 * d * f * (c) * (L + f - (c) ^ 2 / 4 / d) * X)
            Case Else
                If f = 0 Then Exit Function
                Return qq * d * c / 6 / L * (L - X) / EI * (-(L - X) ^ 2 + f * (L + d - c ^ 2 / 4 / f))
        End Select

    End Function
    ''' <summary>
    ''' c is the triangle length (L2 elsewhere). Inside the load the curve is a quartic in X; beyond
    ''' it, the cubic in L − X vanishes at X = L.
    ''' </summary>
    Public Function val_def_td(qq As Double, EI As Double, L As Double, X As Double, c As Double) As Double
        If EI = 0 Then Exit Function
        If L = 0 Then Exit Function
        Select Case X
            Case Is <= c
                Dim c1 As Double = qq * X / 360 / c / EI / L
                Dim c2 As Double = 3 * (L) * (X) ^ 4 - 15 * (c) * (L) * (X) ^ 3 + 10 * (c) ^ 2 * ((3 * (L)) - (c)) * (X) ^ 2 - (c) ^ 3 * (20 * (L) ^ 2 - 15 * (c) * (L) + 3 * (c) ^ 2)
                Return -c1 * c2
            Case Else
                Return -qq * c ^ 2 * (L - X) / 360 / EI / L * (10 * (L - X) ^ 2 - (10 * L ^ 2 - 3 * c ^ 2))
        End Select

    End Function
     
    ''' <summary>
    ''' Simple-span moment from a concentrated force: it rises linearly to P·AA·(L − AA)/L at AA,
    ''' then falls to 0 at L. Example P=10, L=4, AA=1: 3.75 at X=0.5 and 7.5 at X=1. MM stays 0 and
    ''' is returned only after MostrarError reports an exception.
    ''' </summary>
    Public Function val_mom_cp(PCarga As Double, AA As Double, L As Double, X As Double) As Double
        ' carga puntual
        ' momento de Emepotramiento
        ' momento mximo (en el punto de aplicacin) por carga puntual
        Dim MM As Double = 0
        Try
            If L = 0 Then Exit Function
            If X < AA Then
                Return PCarga * (L - AA) / L * X
            ElseIf X >= AA Then
                Return PCarga * AA / L * (L - X)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
        Return MM
    End Function
    ''' <summary>
    ''' Gives P·X/L before AA and −P·(L − X)/L after it. At an interior X = AA no branch matches and
    ''' 0 is returned. When the couple sits at an end and Meter_Cargas is False, that end takes the
    ''' full ±P. Example P=10, L=4, AA=1: 1.25 at X=0.5 and −2.5 at X=3.
    ''' </summary>
    Public Function val_mom_mb(PCarga As Double, AA As Double, L As Double, X As Double, Meter_Cargas As Boolean) As Double
        'X de sólido FINITO
        ' carga puntual
        ' momento de Emepotramiento
        If L = 0 Then Exit Function
        If X < AA _
            OrElse (X = L AndAlso AA = L AndAlso Not Meter_Cargas) Then
            Return PCarga * X / L
        ElseIf X > AA OrElse (X = 0 AndAlso AA = 0 AndAlso Not Meter_Cargas) Then
            Return -PCarga * (L - X) / L
        End If
    End Function
    ''' <summary>
    ''' z1 and z2 are the simple-span reactions. Before the load the moment is z1·X; on the load,
    ''' P·(X − L1)²/2 is subtracted; after it the moment is z2·(L − X). Example P=2, L=10, L1=2,
    ''' L2=4: z1=4.8, z2=3.2, and X=6 gives 12.8 from either side.
    ''' </summary>
    Public Function val_mom_sp(PCarga As Double, L1 As Double, L2 As Double, L As Double, X As Double) As Double
        ' momento de carga parcial repartida
        ' momento mximo (en el punto de aplicacin $) por carga repartida
        Dim MM As Double = 0
        Dim z1 As Double, z2 As Double, z3 As Double

        Try
            If L = 0 Then Exit Function
            Dim c As Double = (L - L1 - L2)
            z1 = PCarga / L * (L2 / 2 + c) * L2
            z2 = PCarga / L * (L2 / 2 + L1) * L2

            If X <= L1 Then
                Return z1 * X
            ElseIf (X < (L1 + L2)) Then
                Return z1 * X - PCarga * (X - L1) ^ 2 / 2
            Else
                Return z2 * (L - X)
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
        Return MM
    End Function
    ''' <summary>
    ''' Both branches give P·L2²/6·(1 − L2/L) at X = L2, so the curve is continuous; beyond the load
    ''' it falls linearly to 0 at X = L. Example P=2, L=L2=6: 4.5 at X=3.
    ''' </summary>
    Public Function Val_Mom_TD(PCarga As Double, L2 As Double, L As Double, X As Double) As Double
        ' MOMENTO en el trapecial: debido a la parte triangular slo
        Dim MM As Double = 0

        Try
            If L = 0 Then Exit Function
            If X <= L2 Then
                Return PCarga * X / 6 * (3 * L2 - (L2 ^ 2) / L - (X / L2) * (3 * L2 - X))
            Else
                Return PCarga * (L2 ^ 2) / 6 * (1 - X / L)
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
        Return MM
    End Function

    ''' <summary>
    ''' Straight line from −f1 at X = 0 to f2 at X = L; negating the start value matches the
    ''' reaction sign convention of the *_DEBIDO_* functions. Example f1 = f2 = −6, L = 6: 6 at X=0,
    ''' 0 at X=3, −6 at X=6. Returns 0 for L = 0 or after an exception is reported.
    ''' </summary>
    Public Function Val_Diag_Lineal(f1 As Double, f2 As Double, L As Double, X As Double) As Double
        Try
            If L = 0 Then Exit Function
            Return -f1 + (f2 + f1) * (X) / L
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function



    ''' <summary>
    ''' The PTrans component indices differ from the other families: 6 for Ley 2 and 6, 5 for Ley 3
    ''' and 5, and 4 for Ley 4. Ley 1 leaves the result at 0.
    ''' </summary>
    Public Function ValorEmp_MB(Ley As Integer, X As Double _
                            , PCarga As Double, AA As Double _
                            , Direc As Integer, L As Double, ByRef Barra As CBarra _
                            , Meter_Cargas As Boolean, Rotula As Integer) As Double
        Dim Emp As Double
        Dim P As Double, ML As Double, M0 As Double
        Select Case Ley
            Case 1 'axil = 0
            Case 2
                P = Barra.PTrans(PCarga, 6, Direc)
                If P = 0 Then Exit Function
                ' Shear is constant on each side of AA. Because Q1 = −Q2 for a couple, −Q1 before
                ' AA and Q2 from AA on are the same value.
                If X < AA Then
                    Emp = -Q_DEBIDO_MB(1, Rotula, P, L, AA)
                Else
                    Emp = Q_DEBIDO_MB(2, Rotula, P, L, AA)
                End If
            Case 3
                P = Barra.PTrans(PCarga, 5, Direc)
                If P = 0 Then Exit Function
                If X < AA Then
                    Emp = -Q_DEBIDO_MB(1, Rotula, P, L, AA)
                Else
                    Emp = Q_DEBIDO_MB(2, Rotula, P, L, AA)
                End If
            Case 4
                P = Barra.PTrans(PCarga, 4, Direc)
                If P = 0 Then Exit Function
                ' Dist < 0 means X lies past AA, where node 1's share applies. Example P=10, L=4,
                ' AA=1: 7.5 up to X=1 and −2.5 after it.
                Dim Dist As Double = AA - X
                If Dist < 0 Then
                    Emp = T_DEBIDO_MB(1, P, L, AA)
                Else
                    Emp = -T_DEBIDO_MB(2, P, L, AA)
                End If

            Case 5
                P = Barra.PTrans(PCarga, 5, Direc)
                If P = 0 Then Exit Function
                M0 = M_DEBIDO_MB(1, Rotula, P, L, AA)
                ML = M_DEBIDO_MB(2, Rotula, P, L, AA)
                ' Moment is the line between the end moments plus the simple-span moment.
                Emp = Val_Diag_Lineal(M0, ML, L, X)
                Emp = Emp + val_mom_mb(P, AA, L, X, Meter_Cargas)

            Case 6
                P = Barra.PTrans(PCarga, 6, Direc)
                If P = 0 Then Exit Function
                ' Ley 6 negates both the end moments and the simple-span part, giving the mirror
                ' of Ley 5 for the same load value.
                M0 = -M_DEBIDO_MB(1, Rotula, P, L, AA)
                ML = -M_DEBIDO_MB(2, Rotula, P, L, AA)
                Emp = Val_Diag_Lineal(M0, ML, L, X)
                Emp = Emp - val_mom_mb(P, AA, L, X, Meter_Cargas)
        End Select

        Return Emp

    End Function

    Public Function ValorEmp_SC(Ley As Integer, X As Double _
                            , PCarga As Double _
                            , Direc As Integer, L As Double _
                            , ByRef Barra As CBarra, Rotula As Integer) As Double
        Dim P As Double, ML As Double, M0 As Double
        Dim Emp As Double
        Dim f2 As Double, f1 As Double
        Select Case Ley
            Case 1
                P = Barra.PTrans(PCarga, 1, Direc)
                ' Both ends take −P·L/2, so the line runs from P·L/2 at X = 0 to −P·L/2 at X = L.
                ' Example P=2, L=6: 6, then 0 at X=3, then −6.
                f1 = N_DEBIDO_SC(P, L)
                f2 = f1
                Emp = Val_Diag_Lineal(f1, f2, L, X)
            Case 2
                P = Barra.PTrans(PCarga, 2, Direc)
                ' No P = 0 early exit here, but Q_DEBIDO_SC then returns 0 anyway.
                f1 = Q_DEBIDO_SC(1, Rotula, P, L)
                f2 = Q_DEBIDO_SC(2, Rotula, P, L)
                Emp = Val_Diag_Lineal(f1, f2, L, X)
            Case 3
                P = Barra.PTrans(PCarga, 3, Direc)
                f1 = Q_DEBIDO_SC(1, Rotula, P, L)
                f2 = Q_DEBIDO_SC(2, Rotula, P, L)
                Emp = Val_Diag_Lineal(f1, f2, L, X)
            Case 4
                'sin mas momento T = 0
            Case 5
                ' Ley 5 uses PTrans component 3 and Ley 6 uses component 2, the same components
                ' read for Ley 3 and Ley 2.
                P = Barra.PTrans(PCarga, 3, Direc)
                If P = 0 Then Exit Function
                M0 = M_DEBIDO_SC(1, Rotula, P, L)
                ML = M_DEBIDO_SC(2, Rotula, P, L)
                Emp = Val_Diag_Lineal(M0, ML, L, X)
                ' P·(L − X)·X/2 is the simple-span parabola. Example P=2, L=6, Rotula 0: the end
                ' line is −6 at every X, so the moment is −6 at the ends and −6 + 9 = 3 at X=3.
                Emp = Emp + P * (L - X) * X / 2
            Case 6
                P = Barra.PTrans(PCarga, 2, Direc)
                If P = 0 Then Exit Function
                M0 = -M_DEBIDO_SC(1, Rotula, P, L)
                ML = -M_DEBIDO_SC(2, Rotula, P, L)
                Emp = Val_Diag_Lineal(M0, ML, L, X)
                Emp = Emp - P * (L - X) * X / 2
        End Select
        Return Emp
    End Function

    ''' <summary>
    ''' Meter_Cargas decides the ordinate for a load placed exactly at an end. When it is True, X =
    ''' AA = 0 takes the node 1 branch and X = AA = L takes the node 2 branch. At an interior X = AA
    ''' neither branch runs and 0 is returned. val_mom_mb uses the flag the opposite way.
    ''' </summary>
    Public Function ValorEmp_CP(Ley As Integer, X As Double _
                            , PCarga As Double, AA As Double _
                            , Direc As Integer _
                            , L As Double _
                            , ByRef Barra As CBarra _
                            , Meter_Cargas As Boolean, Rotula As Integer) As Double
        Dim Emp As Double
        Dim P As Double, ML As Double, M0 As Double
        Select Case Ley
            Case 1
                P = Barra.PTrans(PCarga, 1, Direc)
                If P = 0 Then Exit Function
                ' Gives −N1 = P·(L − AA)/L before AA and N2 = −P·AA/L after it; P=10, L=4, AA=1
                ' gives 7.5 and −2.5.
                If X < AA _
                OrElse (X = AA AndAlso X = 0 AndAlso Meter_Cargas) Then
                    Emp = -N_DEBIDO_CP(1, P, AA, L)
                End If
                If X > AA _
                OrElse (X = AA AndAlso X = L AndAlso Meter_Cargas) Then
                    Emp = N_DEBIDO_CP(2, P, AA, L)
                End If
            Case 2
                ' PTrans gets Ley itself as the component index, so shear Ley 2 and 3 read
                ' components 2 and 3. With Rotula 0, P=10, L=4, AA=1, the shear is 8.4375 before
                ' AA and −1.5625 after it.
                P = Barra.PTrans(PCarga, Ley, Direc)
                If P = 0 Then Exit Function
                If X < AA _
                OrElse (X = AA AndAlso X = 0 AndAlso Meter_Cargas) Then
                    Emp = -Q_DEBIDO_CP(1, Rotula, P, L, AA)
                End If
                If X > AA _
                OrElse (X = AA AndAlso X = L AndAlso Meter_Cargas) Then
                    Emp = Q_DEBIDO_CP(2, Rotula, P, L, AA)
                End If
            Case 3
                P = Barra.PTrans(PCarga, Ley, Direc)
                If P = 0 Then Exit Function
                If X < AA _
                OrElse (X = AA AndAlso X = 0 AndAlso Meter_Cargas) Then
                    Emp = -Q_DEBIDO_CP(1, Rotula, P, L, AA)
                End If
                If X > AA _
                OrElse (X = AA AndAlso X = L AndAlso Meter_Cargas) Then
                    Emp = Q_DEBIDO_CP(2, Rotula, P, L, AA)
                End If
            Case 4
                'sin mas momento T = 0
            Case 5
                P = Barra.PTrans(PCarga, 3, Direc)
                If P = 0 Then Exit Function
                ' With Rotula 3 both end moments are 0, so the result is just val_mom_cp; for
                ' P=10, L=4, AA=1 that is 7.5 at X = AA.
                M0 = M_DebidoCP(1, Rotula, P, L, AA)
                ML = M_DebidoCP(2, Rotula, P, L, AA)
                Emp = Val_Diag_Lineal(M0, ML, L, X)
                Emp = Emp + val_mom_cp(P, AA, L, X)
            Case 6
                P = Barra.PTrans(PCarga, 2, Direc)
                If P = 0 Then Exit Function
                M0 = -M_DebidoCP(1, Rotula, P, L, AA)
                ML = -M_DebidoCP(2, Rotula, P, L, AA)
                Emp = Val_Diag_Lineal(M0, ML, L, X)
                Emp = Emp - val_mom_cp(P, AA, L, X)
        End Select

        Return Emp

    End Function
    Public Function ValorEmp_SP(Ley As Integer, X As Double _
                        , PP As Double, L1 As Double, L2 As Double _
                        , Direc As Integer _
                        , L As Double, ByRef Barra As CBarra, Rotula As Integer) As Double
        Dim P As Double, ML As Double, M0 As Double
        Dim Emp As Double

        Select Case Ley
            Case 1
                P = Barra.PTrans(PP, 1, Direc)
                ' Each If P <> 0 guard leaves Emp at its default 0 for a zero load. Val_Axil_SP
                ' and Val_Cort_SP already supply the three-piece shape.
                If P <> 0 Then Emp = Val_Axil_SP(P, L1, L2, L, X)
            Case 2
                P = Barra.PTrans(PP, 2, Direc)
                If P <> 0 Then Emp = Val_Cort_SP(P, L1, L2, L, X, Rotula)
            Case 3
                P = Barra.PTrans(PP, 3, Direc)
                If P <> 0 Then Emp = Val_Cort_SP(P, L1, L2, L, X, Rotula)
            Case 4
                ' sin mas momento T = 0
            Case 5
                P = Barra.PTrans(PP, 3, Direc)
                If P <> 0 Then
                    M0 = M_DEBIDO_SP(1, Rotula, P, L, L1, L2)
                    ML = M_DEBIDO_SP(2, Rotula, P, L, L1, L2)
                    Emp = Val_Diag_Lineal(M0, ML, L, X)
                    Emp = Emp + val_mom_sp(P, L1, L2, L, X)
                End If
            Case 6
                P = Barra.PTrans(PP, 2, Direc)
                If P <> 0 Then
                    M0 = -M_DEBIDO_SP(1, Rotula, P, L, L1, L2)
                    ML = -M_DEBIDO_SP(2, Rotula, P, L, L1, L2)
                    Emp = Val_Diag_Lineal(M0, ML, L, X)
                    Emp = Emp - val_mom_sp(P, L1, L2, L, X)
                End If
        End Select
        Return Emp
    End Function
    Public Function ValorEmp_TD(Ley As Integer, X As Double _
                        , PP As Double _
                                     , L2 As Double _
                        , Direc As Integer _
                        , L As Double, ByRef Barra As CBarra, Rotula As Integer) As Double
        Dim P As Double, ML As Double, M0 As Double
        Dim Emp As Double
        Select Case Ley
            Case 1
                P = Barra.PTrans(PP, 1, Direc)
                ' Same Ley dispatch and PTrans components as ValorEmp_SP, with the triangle length
                ' L2 passed through to the *_TD functions.
                If P <> 0 Then Emp = Val_Axil_TD(P, L2, L, X)
            Case 2
                P = Barra.PTrans(PP, 2, Direc)
                If P <> 0 Then Emp = Val_Cort_TD(P, L2, L, X, Rotula)
            Case 3
                P = Barra.PTrans(PP, 3, Direc)
                If P <> 0 Then Emp = Val_Cort_TD(P, L2, L, X, Rotula)
            Case 4
                ' sin mas momento T = 0
            Case 5
                P = Barra.PTrans(PP, 3, Direc)
                If P <> 0 Then
                    M0 = M_DEBIDO_TD(1, Rotula, P, L, L2)
                    ML = M_DEBIDO_TD(2, Rotula, P, L, L2)
                    Emp = Val_Diag_Lineal(M0, ML, L, X)
                    ' Example P=2, L=L2=6, Rotula 3: the end moments are 0, so X=3 gives 4.5 from
                    ' Val_Mom_TD alone.
                    Emp = Emp + Val_Mom_TD(P, L2, L, X)
                End If
            Case 6
                P = Barra.PTrans(PP, 2, Direc)
                If P <> 0 Then
                    M0 = -M_DEBIDO_TD(1, Rotula, P, L, L2)
                    ML = -M_DEBIDO_TD(2, Rotula, P, L, L2)
                    Emp = Val_Diag_Lineal(M0, ML, L, X)
                    Emp = Emp - Val_Mom_TD(P, L2, L, X)
                End If
        End Select
        Return Emp
    End Function
    ''' <summary>
    ''' Only Ley 1 yields a value. With node values +PP·AEA and −PP·AEA, the line is −PP·AEA at
    ''' every X; for example PP=2, AEA=3 gives −6. Any other Ley, or L = 0, returns 0.
    ''' </summary>
    Public Function ValorEmp_TE(Ley As Integer, X As Double _
                        , PP As Double _
                            , L As Double, AEA As Double) As Double
        Dim P As Double, ML As Double, M0 As Double
        Select Case Ley
            Case 1
                P = N_DEBIDO_TE(1, PP, AEA)
                ML = N_DEBIDO_TE(2, PP, AEA)
                Return Val_Diag_Lineal(P, ML, L, X)
            Case 2
        End Select
    End Function
End Module
